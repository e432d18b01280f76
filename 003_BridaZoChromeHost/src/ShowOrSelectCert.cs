/*
 * Finds the certificate and private key used for signing and encryption in the current user's
 * personal store. A thumbprint from the caller picks the first matching certificate that passes
 * validation. An empty thumbprint opens a dialog limited to valid digital-signature certificates
 * whose private key can be read. GetPANCertificate adds a third path that matches a hashed
 * identifier against the subject's SERIALNUMBER attribute, and it falls back to the other two when
 * no identifier is given. Each path reports its outcome in a SelCertResp holding a success flag
 * and the chosen certificate.
 */
using System;
using System.IO;
using System.Linq;
using System.Text;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography;

namespace BridaZo.Chrome.Host
{
    public class ShowOrSelectCert
    {
        /// <summary>
        /// A thumbprint that matches nothing returns failure without falling back to the dialog.
        /// </summary>
        protected internal static SelCertResp SelCertByThumbPrintOrShowUI(String CertThumbPrint)
        {
            SelCertResp retData = new SelCertResp { IsSuccess = false };

            if (!String.IsNullOrEmpty(CertThumbPrint))
            {
                X509Store store = new X509Store(StoreLocation.CurrentUser);
                store.Open(OpenFlags.ReadOnly);
                // validOnly true keeps only certificates that pass chain and time validation, so
                // an expired certificate with the right thumbprint is not found.
                X509Certificate2Collection fcollection = store.Certificates.Find(X509FindType.FindByThumbprint, CertThumbPrint, true);

                if (fcollection?.Count > 0)
                {
                    retData.IsSuccess = true;
                    // When several certificates match, the first one in the collection is taken.
                    retData.SelCertficate = fcollection[0];
                }
            }
            else
            {
                retData = SelectCertificateUI();
            }

            return retData;
        }

        /// <summary>
        /// Starts as success and switches to failure on cancel or on any exception, so callers see
        /// a failure result instead of an exception.
        /// </summary>
        protected internal static SelCertResp SelectCertificateUI()
        {
            SelCertResp retData = new SelCertResp { IsSuccess = true };
            try
            {
                X509Store store = new X509Store(StoreLocation.CurrentUser);
                store.Open(OpenFlags.OpenExistingOnly);
                X509Certificate2Collection certIssuerSign = store.Certificates.Find(X509FindType.FindByKeyUsage, X509KeyUsageFlags.DigitalSignature, true);
                X509Certificate2Collection filteredCollection = new X509Certificate2Collection();
                foreach (X509Certificate2 cert in certIssuerSign)
                {
                    if (cert.HasPrivateKey)
                    {
                        try
                        {
                            // Reading PrivateKey throws for keys this API cannot load, so such
                            // certificates are left out of the dialog instead of being offered and
                            // failing later.
                            AsymmetricAlgorithm privateKey = cert.PrivateKey; //To verify if private key available
                            filteredCollection.Add(cert);
                        }
                        catch (Exception)
                        { }
                    }
                }

                // Modal dialog; cancelling returns an empty collection, which counts as failure.
                X509Certificate2Collection scollection = X509Certificate2UI.SelectFromCollection(filteredCollection, "Select Signature", "Select Sign Message", X509SelectionFlag.SingleSelection);
                if (scollection.Count > 0)
                {
                    retData.SelCertficate = scollection[0];
                }
                else
                {
                    retData.IsSuccess = false;
                }
            }
            catch (Exception)
            {
                retData.IsSuccess = false;
            }
            return retData;
        }

        /// <summary>
        /// Unlike the thumbprint path, this throws when no certificate matches. When several match,
        /// the last one in collection order wins, because the loop does not stop at a match.
        /// </summary>
        protected internal static SelCertResp GetPANCertificate(String PAN, string CertThumbPrint)
        {
            SelCertResp retData = new SelCertResp { IsSuccess = true };

            if (string.IsNullOrEmpty(PAN))
            {
                return SelCertByThumbPrintOrShowUI(CertThumbPrint);
            }

            X509Store store = new X509Store(StoreLocation.CurrentUser);
            store.Open(OpenFlags.OpenExistingOnly);
            X509Certificate2Collection collection = store.Certificates.Find(X509FindType.FindByKeyUsage, X509KeyUsageFlags.DigitalSignature, true);

            for (int i = 0; i < collection.Count; i++)
            {
                if (collection[i].HasPrivateKey)
                {
                    var PANHash = "";
                    // The identifier is upper-cased and trimmed before hashing, so " abcd " and
                    // "ABCD" give the same 64-character lowercase hex digest.
                    using (SHA256 sha256Hash = SHA256.Create())
                    {
                        //From String to byte array
                        byte[] bytes = sha256Hash.ComputeHash(Encoding.UTF8.GetBytes(PAN.ToUpper().Trim()));

                        StringBuilder builder = new StringBuilder();
                        for (int j = 0; j < bytes.Length; j++)
                        {
                            builder.Append(bytes[j].ToString("x2"));
                        }
                        PANHash = builder.ToString();
                    }

                    // Subject parts are separated at commas, and the SERIALNUMBER value is the
                    // text after its '=', with surrounding spaces and quotes removed.
                    var ArrCertAttr = collection[i].Subject.Split(',');
                    var Sno = "";
                    foreach (var Attr in ArrCertAttr)
                    {
                        if (Attr.Trim().StartsWith("SERIALNUMBER="))
                        {
                            Sno = Attr.Split('=')[1].Trim().Replace("\"", "");
                            break;
                        }
                    }

                    // The comparison ignores case, so the lowercase hex digest also matches a
                    // serial value written in uppercase.
                    if (Sno.Equals(PANHash, StringComparison.CurrentCultureIgnoreCase))
                    {
                        retData.SelCertficate = collection[i];
                    }
                }
            }

            if (retData.SelCertficate == null)
            {
                throw new Exception("Certificate for given PAN: " + PAN + "Not found.");
            }
            return retData;
        }
    }
}
