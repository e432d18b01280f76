/*
 * Derives machine and application keys by hashing an identifier with SHA-256 and returning the
 * digest as Base64. Hardware values are read through WMI by identifier, which swallows every
 * error, so callers get an empty string rather than an exception. GetServerBoundSiteKey hashes the
 * BIOS serial number and falls back to a fixed string when the serial is empty. The cpuId and
 * cpuIdNew helpers build processor and board strings either by preference or by joining values.
 */
using System;
using System.Management; //requires reference of "System.Management"
using System.Security.Cryptography;
using System.Text;

namespace PrideTor
{
    public static class LicenseKey
    {
        #region API Functions
        /// <summary>
        /// A SHA-256 digest is 32 bytes, so the result is always a 44-character Base64 string. When
        /// WMI gives no serial, every such machine hashes the same fallback text and gets the same
        /// key.
        /// </summary>
        public static string GetServerBoundSiteKey()
        {
            string SrNo = GetBiosSerialNo();
            if (string.IsNullOrEmpty(SrNo))
            {
                SrNo = "#88GalreRenXBRLCAndI#88";
            }

            using (SHA256 sh256 = SHA256.Create())
            {
                return Convert.ToBase64String(sh256.ComputeHash(Encoding.UTF8.GetBytes(SrNo)));
            }
        }
        public static string GetApplicationBoundSiteKey(string AssemblyName)
        {
            // Null or empty input returns an empty string instead of a hash. Any other name gives
            // the same digest on every machine.
            if (string.IsNullOrEmpty(AssemblyName))
            {
                return "";
            }

            using (SHA256 sh256 = SHA256.Create())
            {
                return Convert.ToBase64String(sh256.ComputeHash(Encoding.UTF8.GetBytes(AssemblyName)));
            }
        }
        #endregion

        #region Private Funcations
        /// <summary>
        /// Goes through the instances of the WMI class and keeps the first property value that
        /// converts to a string. An instance whose property is null throws on ToString and is
        /// skipped. Any other failure, such as an unknown class name, returns an empty string.
        /// </summary>
        static string identifier(string wmiClass, string wmiProperty)
        {
            string result = "";
            try
            {
                System.Management.ManagementClass mc = new System.Management.ManagementClass(wmiClass);
                foreach (System.Management.ManagementObject mo in mc.GetInstances())
                {
                    if (result == "")
                    {
                        try
                        {
                            result = mo[wmiProperty].ToString();
                            break;
                        }
                        catch
                        {
                        }
                    }
                }
            }
            catch
            {
            }
            return result;
        }
        /// <summary>
        /// Tries UniqueId, then ProcessorId, then Name, then Manufacturer, and stops at the first
        /// non-empty value. MaxClockSpeed is appended only when UniqueId was empty. For example,
        /// ProcessorId "ABC" with clock 3600 gives "ABC3600".
        /// </summary>
        static string cpuId()
        {
            //Uses first CPU identifier available in order of preference
            //Don't get all identifiers, as very time consuming
            string retVal = "";
            try
            {
                retVal = identifier("Win32_Processor", "UniqueId");
            }
            catch
            {
            }

            if (retVal == "") //If no UniqueID, use ProcessorID
            {
                try
                {
                    retVal = identifier("Win32_Processor", "ProcessorId");
                }
                catch
                {
                }
                if (retVal == "")
                {
                    //If no ProcessorId, use Name
                    try
                    {
                        retVal = identifier("Win32_Processor", "Name");
                    }
                    catch
                    {
                    }
                    if (retVal == "")
                    {
                        //If no Name, use Manufacturer
                        try
                        {
                            retVal = identifier("Win32_Processor", "Manufacturer");
                        }
                        catch
                        {
                        }
                    }

                    //Add clock speed for extra security
                    try
                    {
                        retVal += identifier("Win32_Processor", "MaxClockSpeed");
                    }
                    catch
                    {
                    }
                }
            }
            return retVal;
        }
        static string GetBiosSerialNo()
        {
            //M/B Serial No
            string result = "";
            try
            {
                // result starts empty, so this branch always runs. The method returns the first
                // BIOS serial WMI reports, or an empty string.
                if (string.IsNullOrEmpty(result))
                {
                    result = identifier("Win32_BIOS", "SerialNumber");
                }
                else
                {
                    result += identifier("Win32_BIOS", "SerialNumber");
                }
            }
            catch
            {
            }
            return result;
        }
        /// <summary>
        /// Unlike cpuId, this joins every value in a fixed order: UniqueId, ProcessorId, BIOS
        /// serial, then baseboard serial. An empty value adds nothing, so an empty UniqueId,
        /// ProcessorId "P1" and serials "S1" and "B1" give "P1S1B1". Assigning and appending give
        /// the same text here.
        /// </summary>
        static string cpuIdNew()
        {
            //Uses first CPU identifier available in order of preference
            //Don't get all identifiers, as very time consuming
            string retVal = "";
            #region Uniwue Id id
            try
            {
                retVal = identifier("Win32_Processor", "UniqueId"); ;
            }
            catch
            {
            }
            #endregion
            #region Processor Id
            try
            {
                if (string.IsNullOrEmpty(retVal))
                {
                    retVal = identifier("Win32_Processor", "ProcessorId");
                }
                else
                {
                    retVal += identifier("Win32_Processor", "ProcessorId");
                }
            }
            catch
            {
            }
            #endregion
            #region M/B Serial No
            try
            {
                if (string.IsNullOrEmpty(retVal))
                {
                    retVal = identifier("Win32_BIOS", "SerialNumber");
                }
                else
                {
                    retVal += identifier("Win32_BIOS", "SerialNumber");
                }
            }
            catch
            {
            }
            #endregion
            #region Main Board Serial No
            try
            {
                if (string.IsNullOrEmpty(retVal))
                {
                    retVal = identifier("Win32_BaseBoard", "SerialNumber");
                }
                else
                {
                    retVal += identifier("Win32_BaseBoard", "SerialNumber");
                }
            }
            catch
            {
            }
            #endregion

            return retVal;
        }
        #endregion
    }
}
