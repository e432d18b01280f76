/*
 * Turns a RestSharp response into an ApiTxnLogArgs outcome record, and defines the plain data
 * types that the registration calls fill from JSON. RegistrationApi calls ScanAPIResponse right
 * after each request runs. On a 401 it clears the shared RegistrationApi.CrmAuthToken, so the next
 * licence call logs in again. Failure records are built through SetAPITxnLogArgs, and the other
 * classes hold data only.
 */
using RestSharp;
using System;
using System.Net;
using Newtonsoft.Json;

namespace PrideTor
{
    public static class APITools
    {
        /// <summary>
        /// Checks run in a fixed order: 401 first, then an empty body, then any status other than
        /// 200 or 202. Example: a 500 whose body is
        /// {"isSuccess":false,"ErrorCode":"E1","txnOutCome":"x"} gives IsSuccess false, ErrCode E1
        /// and OutcomeMsg x. A 200 or 202 with any non-empty body gives IsSuccess true and leaves
        /// ErrCode and OutcomeMsg null.
        /// </summary>
        public static ApiTxnLogArgs ScanAPIResponse(IRestResponse response)
        {
            ApiTxnLogArgs args = null;

            if (response.StatusCode == HttpStatusCode.Unauthorized)
            {
                // GetLicenseByUserID and SurrenderLicense fetch a token only when this is empty,
                // so clearing it makes their next call log in again.
                RegistrationApi.CrmAuthToken = "";
                return SetAPITxnLogArgs(false, response.StatusCode.ToString(), response.ErrorMessage + " Auth Token Expired. Please try again.");
            }
            else if (string.IsNullOrEmpty(response.Content))
            {
                // This check runs before the status test, so an error status with no body ends
                // here rather than in the JSON parse below. Transport failures also land here, and
                // RestSharp puts their reason in ErrorMessage.
                return SetAPITxnLogArgs(false, "", "Failed to get Response. Check connectivity or API settings. " + response.ErrorMessage);
            }
            if (response.StatusCode != HttpStatusCode.OK && response.StatusCode != HttpStatusCode.Accepted)
            {
                // An error body is expected to have the TxnResp shape. Text that is not JSON makes
                // DeserializeObject throw, and the exception reaches the caller. If the body says
                // isSuccess true, the record reports success.
                TxnResp tRes = JsonConvert.DeserializeObject<TxnResp>(response.Content);
                args = SetAPITxnLogArgs(tRes.isSuccess, tRes.ErrorCode, tRes.txnOutCome);
            }

            if (args != null)
            {
                return args;
            }
            // Reached only for status 200 or 202 with content, and no timestamp or message is set
            // on this path.
            return new ApiTxnLogArgs() { IsSuccess = true };
        }

        /// <summary>
        /// Stamps the record with local time. The error code and message are stored only when
        /// IsSuccess is false, so on success they stay null whatever is passed.
        /// </summary>
        public static ApiTxnLogArgs SetAPITxnLogArgs(bool IsSuccess, string ErrorCode = "", string ErrorMsg = "")
        {
            ApiTxnLogArgs args = new ApiTxnLogArgs();
            args.TxnDateTime = DateTime.Now;
            args.IsSuccess = IsSuccess;
            args.AppUserName = args.AppUserName;

            if (!IsSuccess)
            {
                args.ErrCode = ErrorCode;
                args.OutcomeMsg = ErrorMsg;
            }

            return args;
        }
    }
    public class ApiTxnLogArgs
    {
        public DateTime TxnDateTime { get; set; }
        public string TxnID { get; set; }
        public bool IsSuccess { get; set; }
        public string SigningProfile { get; set; }
        public string ApiAction { get; set; }
        public string ApiTitle { get; set; }
        public string ErrCode { get; set; }
        public string OutcomeMsg { get; set; }
        public string Info1 { get; set; }
        public string Info2 { get; set; }
        public string AppUserName { get; set; }
        public string ASPName { get; set; }
    }
    /// <summary>
    /// Shape of error bodies and of the token endpoint reply; in GetAuthToken, txnOutCome carries
    /// the bearer token on success.
    /// </summary>
    public class TxnResp
    {
        public bool isSuccess { get; set; }
        public string txnOutCome { get; set; }
        public string ErrorCode { get; set; }
    }
    public class TxnRespWithClientInfoId
    {
        public bool IsSuccess { get; set; }
        public int clientInfoId { get; set; }
        public string ErrorMsg { get; set; }
    }
    public class TxnRespWithInvNo
    {
        public bool isSuccess { get; set; }
        public string txnOutCome { get; set; }
        public string InvNo { get; set; }
        public string InvNoWithPrefix { get; set; }
        public string ErrorCode { get; set; }
    }
    /// <summary>
    /// Result returned by the RegistrationApi calls. RespObj holds the decoded payload, or null
    /// when a step fails.
    /// </summary>
    public class TxnRespWithObj<T> : EventArgs
    {
        public bool IsSuccess { get; set; }
        public string TxnOutcome { get; set; }
        public T RespObj { get; set; }
        public string ErrorCode { get; set; }
    }
    /// <summary>
    /// Envelope of success responses. Data is itself a JSON string that callers deserialize a
    /// second time into the payload type.
    /// </summary>
    public class APIResp
    {
        public string Status_cd { get; set; }
        public string Data { get; set; }
    }
    public class LicenseResponse
    {
        public bool IsSuccess { get; set; }
        public RegistrationDetails RegistraionDetailsWithLicense { get; set; }
        public string Error { get; set; }
    }    
    public class RegistrationDetails
    {
        public string UserId { get; set; }
        public string UserPassword { get; set; }
        public DateTime? LicValidFrom { get; set; }
        public string EncLicDetail { get; set; }
    }
    
    /// <summary>
    /// Payload of the TPCRN lookup. GetLicenseByTPCRN uses RegisteredUserID and OldCRMPassword as
    /// the login for the licence request.
    /// </summary>
    public class TPCRNDetails
    {
        public string TPCRN { get; set; }
        public string RegisteredUserID { get; set; }
        public string RegisteredMobileNo { get; set; }
        public string OldCRMPassword { get; set; }
    }
    public class LicenseDetails
    {
        public string PN { get; set; }
        public string LO { get; set; }
        public DateTime? Exp { get; set; }
        public string Ver { get; set; }
        public string FE { get; set; }
    }
    public class LicenseDetailsV2
    {
        public string PN { get; set; }
        public string LO { get; set; }
        public DateTime? Exp { get; set; }
        public string Ver { get; set; }
        public string FE { get; set; }
        public bool IsMultiuser { get; set; }
        public bool IsLicenseBlocked { get; set; }
    }
    public class SDLicFeatures
    {
        public int NoOfSign { get; set; }
        public bool EmailPwd { get; set; }
        public bool HSM { get; set; }
        public bool Remote { get; set; }
        public bool MT { get; set; }
        public bool Split { get; set; }
        public bool Merge { get; set; }
        public bool SASP { get; set; }
        public bool FileSigner { get; set; }
        public bool TokPfx { get; set; }
        public bool Barcode { get; set; }
        public bool FTP { get; set; }
    }
    public class GalreRenDigitalSignerFeatures
    {
        public bool AutoSigningFeatureWithMultifolderSetting { get; set; }
        public bool PageSplliting { get; set; }
        public bool EmailSupport { get; set; }
        public bool PasswordProtection { get; set; }

        public bool CreateSignedFolder { get; set; }
        public bool CreateProcessedFolder { get; set; }
        public bool CreateOriginDuplicateTriplicateExtraFolder { get; set; }

        public int NoOfSignature { get; set; }
        public long DoNotSignFileBelowKB { get; set; }
        public bool AdvanceSignatureDisplayOption { get; set; }
    }
    public class TDSLicenseFeatures
    {
        public long NoOfTransaction { get; set; }
    }
    public class EnterPrizeLicenseFeatures
    {
        public string LicenseModules { get; set; }
        public string EmployeeStrength { get; set; }
    }
}
