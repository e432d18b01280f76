/*
 * Client for the licensing service. Each call forces TLS 1.2, sends a RestSharp request
 * synchronously and passes the response to APITools.ScanAPIResponse before decoding anything.
 * Success payloads arrive as an APIResp envelope, and its Data string is parsed again into the
 * target type. CrmAuthToken is static state shared by GetLicenseByUserID and SurrenderLicense.
 * They call GetAuthToken only when the token is empty, and ScanAPIResponse empties it on a 401.
 * GetLicenseByTPCRN chains the TPCRN lookup into GetLicenseByUserID, using the login that the
 * lookup returns.
 */
using System;
using System.Net;
using Newtonsoft.Json;
using RestSharp;

namespace PrideTor
{
    public class RegistrationApi
    {
        /// <summary>
        /// These mutable statics are read each time a request is built, so a change applies to
        /// later calls. The token request uses AuthApiBaseUrl.
        /// </summary>
        public static string ApiBaseUrl = "https://products.vendor.example/api";
        public static string AuthApiBaseUrl = "https://crm.vendor.example/api";
        /// <summary>
        /// Bearer token reused across calls until it is emptied. It starts as null, which the
        /// IsNullOrEmpty checks treat as missing.
        /// </summary>
        public static string CrmAuthToken;
        /// <summary>
        /// Looks up the stored user ID and password for a TPCRN, then requests the licence with
        /// them. If the nested licence call fails, its result is dropped. The method then returns
        /// the lookup stage's IsSuccess and message, with RespObj null.
        /// </summary>
        public static TxnRespWithObj<RegistrationDetails> GetLicenseByTPCRN(string TPCRN, string SiteKey, string Location, string ProductName, string ComputerName
            ,string FY
            , bool IsCloudHosted = false
            )
        {
            bool IsSucc = false;
            RegistrationDetails regDetails = null;
            TPCRNDetails tPCRNDetails = null;
            TxnRespWithObj<RegistrationDetails> txnResp = null;

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
            string msg = "";
            try
            {
                var client = new RestClient(ApiBaseUrl + "/LicenseV2/GetTPCRNDetails");
                IWebProxy Proxy = WebRequest.DefaultWebProxy;
                // Uses the system default proxy with the current Windows user's credentials, so
                // the request can pass an authenticating proxy.
                Proxy.Credentials = CredentialCache.DefaultCredentials;
                client.Proxy = Proxy;

                var request = new RestRequest(Method.GET);
                request.AddHeader("Content-Type", "application/json; charset=utf-8");
                request.RequestFormat = DataFormat.Json;
                request.AddQueryParameter("TPCRN", TPCRN);
                IRestResponse response = client.Execute(request);
                ApiTxnLogArgs ApiResp = APITools.ScanAPIResponse(response);
                msg = ApiResp.OutcomeMsg;
                IsSucc = ApiResp.IsSuccess;
                if (IsSucc)
                {
                    try
                    {
                        // The body is decoded twice: first into the APIResp envelope, then its
                        // Data into TPCRNDetails. A null envelope or malformed JSON throws here,
                        // and the inner catch reports it as a decoding error.
                        tPCRNDetails = JsonConvert.DeserializeObject<TPCRNDetails>(JsonConvert.DeserializeObject<APIResp>(response.Content.ToString()).Data);
                        if (string.IsNullOrEmpty(tPCRNDetails.OldCRMPassword))
                        {
                            IsSucc = false;
                            msg = "Password for TPCRN not Retrive or might have change in new CRM.";
                        }
                        else
                        {
                            // For cloud-hosted installs, the site key is the SHA-256 hash of the
                            // registered user ID, so it does not depend on the machine. Otherwise
                            // the caller's SiteKey is sent, and NewLocation is false on both
                            // paths.
                            if (IsCloudHosted)
                            {
                                txnResp = GetLicenseByUserID(tPCRNDetails.RegisteredUserID, tPCRNDetails.OldCRMPassword, TPCrypto.GetHashKey(tPCRNDetails.RegisteredUserID), Location, ProductName, false, ComputerName,FY);
                            }
                            else
                            {
                                txnResp = GetLicenseByUserID(tPCRNDetails.RegisteredUserID, tPCRNDetails.OldCRMPassword, SiteKey, Location, ProductName, false, ComputerName,FY);
                            }
                            if (txnResp.IsSuccess && txnResp.RespObj != null)
                            {
                                txnResp.RespObj.UserPassword = tPCRNDetails.OldCRMPassword;
                                return txnResp;
                            }
                        }
                    }
                    catch
                    {
                        IsSucc = false;
                        msg = "Error decoding received data.";
                    }
                }
            }
            catch (Exception ex)
            {
                IsSucc = false;
                msg = ex.Message;
            }
            txnResp = new TxnRespWithObj<RegistrationDetails> { IsSuccess = IsSucc, TxnOutcome = msg, RespObj = regDetails };
            return txnResp;
        }
        /// <summary>
        /// Makes sure a bearer token exists, then requests the licence for the product, location,
        /// site key, computer name and FY. If no token is cached and login fails, the method
        /// returns the login result at once with RespObj null and never calls the licence endpoint.
        /// </summary>
        public static TxnRespWithObj<RegistrationDetails> GetLicenseByUserID(string UserId, string Password, string SiteKey, string Location, string ProductName, bool NewLocation, string ComputerName, string FY)
        {
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
            bool IsSucc = false;
            string msg;
            RegistrationDetails regDetails = null;
            try
            {
                if(string.IsNullOrEmpty(CrmAuthToken))
                {
                    TxnResp tr = GetAuthToken(UserId, Password);
                    if(tr.isSuccess)
                    {
                        // The token text comes from txnOutCome in the auth reply and stays cached
                        // for the rest of the process, until a 401 clears it.
                        CrmAuthToken = tr.txnOutCome;
                    }
                    else
                    {
                        TxnRespWithObj<RegistrationDetails> asd = new TxnRespWithObj<RegistrationDetails>();
                        asd.IsSuccess = tr.isSuccess;
                        asd.TxnOutcome = tr.txnOutCome;
                        return asd;
                    }
                }

                var client = new RestClient(ApiBaseUrl + "/LicenseV2/GetLicense");
                IWebProxy Proxy = WebRequest.DefaultWebProxy;
                Proxy.Credentials = CredentialCache.DefaultCredentials;
                client.Proxy = Proxy;

                var request = new RestRequest(Method.GET);
                request.AddHeader("Authorization", "Bearer " + CrmAuthToken);
                request.AddHeader("Content-Type", "application/json; charset=utf-8");
                request.RequestFormat = DataFormat.Json;
                request.AddQueryParameter("ProductName", ProductName);
                request.AddQueryParameter("Location", Location);
                request.AddQueryParameter("SiteKey", SiteKey);
                request.AddQueryParameter("ComputerName", ComputerName);
                request.AddQueryParameter("VersionOrAYFY", FY);
                // Convert.ToString on a bool sends "True" or "False".
                request.AddQueryParameter("NewLocation", Convert.ToString(NewLocation));
                
                IRestResponse response = client.Execute(request);
                ApiTxnLogArgs ApiResp = APITools.ScanAPIResponse(response);
                msg = ApiResp.OutcomeMsg;
                IsSucc = ApiResp.IsSuccess;
                if (IsSucc)
                {
                    try
                    {
                        // msg becomes "Success" only when decoding succeeds. A Data value of
                        // "null" gives a null regDetails while IsSucc stays true, which the check
                        // below allows for.
                        regDetails = JsonConvert.DeserializeObject<RegistrationDetails>(JsonConvert.DeserializeObject<APIResp>(response.Content.ToString()).Data);
                        msg = "Success";
                    }
                    catch
                    {
                        IsSucc = false;
                        msg = "Error decoding received data.";
                    }
                }
            }
            catch (Exception ex)
            {
                IsSucc = false;
                msg = ex.Message;
            }
           TxnRespWithObj<RegistrationDetails> txnResp = new TxnRespWithObj<RegistrationDetails> { IsSuccess = IsSucc, TxnOutcome = msg, RespObj = regDetails };
            if(txnResp.IsSuccess && txnResp.RespObj != null)
            {
                // The caller's password is copied onto the decoded details, so the result carries
                // the login alongside the licence. This step is skipped when decoding produced
                // nothing.
                txnResp.RespObj.UserPassword = Password;
            }
            return txnResp;
        }
        /// <summary>
        /// Does only the TPCRN lookup that starts GetLicenseByTPCRN and returns the decoded
        /// details. It needs no auth token and fetches no licence.
        /// </summary>
        public static TxnRespWithObj<TPCRNDetails> GetTPCRNDetailsFromOldCRM(string TPCRN)
        {
            bool IsSucc = false;
            TPCRNDetails tPCRNDetails = null;
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
            string msg = "";
            try
            {
                var client = new RestClient(ApiBaseUrl + "/LicenseV2/GetTPCRNDetails");
                IWebProxy Proxy = WebRequest.DefaultWebProxy;
                Proxy.Credentials = CredentialCache.DefaultCredentials;
                client.Proxy = Proxy;

                var request = new RestRequest(Method.GET);
                request.AddHeader("Content-Type", "application/json; charset=utf-8");
                request.RequestFormat = DataFormat.Json;
                request.AddQueryParameter("TPCRN", TPCRN);
                IRestResponse response = client.Execute(request);
                ApiTxnLogArgs ApiResp = APITools.ScanAPIResponse(response);
                msg = ApiResp.OutcomeMsg;
                IsSucc = ApiResp.IsSuccess;
                if (IsSucc)
                {
                    try
                    {
                        tPCRNDetails = JsonConvert.DeserializeObject<TPCRNDetails>(JsonConvert.DeserializeObject<APIResp>(response.Content.ToString()).Data);
                    }
                    catch
                    {
                        IsSucc = false;
                        msg = "Error decoding received data.";
                    }
                }
            }
            catch (Exception ex)
            {
                IsSucc = false;
                msg = ex.Message;
            }
            return new TxnRespWithObj<TPCRNDetails> { IsSuccess = IsSucc, TxnOutcome = msg, RespObj = tPCRNDetails };
        }
        /// <summary>
        /// Handles the token the same way as GetLicenseByUserID: if login fails, the auth TxnResp
        /// is returned as it is. Only the success flag and outcome message from ScanAPIResponse are
        /// copied, and the message is null on a 200 or 202.
        /// </summary>
        public static TxnResp SurrenderLicense(string UserId, string Password, string ProductName, string SiteKey, string Location
            , string FY)
        {
            ApiTxnLogArgs ApiResp;
            TxnResp txnResp = new TxnResp();

            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
            try
            {
                if (string.IsNullOrEmpty(CrmAuthToken))
                {
                    TxnResp tr = GetAuthToken(UserId, Password);
                    if (tr.isSuccess)
                    {
                        CrmAuthToken = tr.txnOutCome;
                    }
                    else
                    {
                        return tr;
                    }
                }

                var client = new RestClient(ApiBaseUrl + "/LicenseV2/SurrenderLicense");
                IWebProxy Proxy = WebRequest.DefaultWebProxy;
                Proxy.Credentials = CredentialCache.DefaultCredentials;
                client.Proxy = Proxy;

                var request = new RestRequest(Method.GET);
                request.AddHeader("Authorization", "Bearer " + CrmAuthToken);
                request.AddHeader("Content-Type", "application/json; charset=utf-8");
                request.RequestFormat = DataFormat.Json;
                request.AddQueryParameter("ProductName", ProductName);
                request.AddQueryParameter("Location", Location);
                request.AddQueryParameter("SiteKey", SiteKey);
                request.AddQueryParameter("VersionOrAYFY", FY);
                ApiResp = APITools.ScanAPIResponse(client.Execute(request));
                txnResp.isSuccess = ApiResp.IsSuccess;
                txnResp.txnOutCome = ApiResp.OutcomeMsg;
            }
            catch (Exception ex)
            {
                txnResp.isSuccess = false;
                txnResp.txnOutCome = ex.Message;
            }
            return txnResp;
        }
        /// <summary>
        /// Posts the user name and password as JSON and returns the parsed reply, whose txnOutCome
        /// carries the token on success. An empty body gives isSuccess false. A reply other than
        /// 200 keeps whatever isSuccess its body carried.
        /// </summary>
        public static TxnResp GetAuthToken(string UserId, string Password)
        {
            TxnResp txnResp = new TxnResp { isSuccess = false };
            try
            {
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
                var client = new RestClient(AuthApiBaseUrl + "/AuthTokenV1/AuthToken");
                var request = new RestRequest(Method.POST);
                request.AddHeader("Content-Type", "application/json; charset=utf-8");
                request.AddJsonBody(new { UserName = UserId, Password = Password });
                IRestResponse response = client.Execute(request);
                if (string.IsNullOrEmpty(response.Content))
                {
                    throw new Exception("Failed to get Response. Check connectivity or API settings.");
                }
                txnResp = JsonConvert.DeserializeObject<TxnResp>(response.Content.ToString());
                if (response.StatusCode != HttpStatusCode.OK)
                {
                    throw new Exception(String.Format("{0} - {1} - {2}", response.StatusCode, response.StatusDescription, txnResp.txnOutCome));
                }
            }
            catch (Exception ex)
            {
                // The server's message wins over the exception text. Example: a 400 whose body has
                // txnOutCome "Invalid user" returns "Invalid user", not the "BadRequest - ..."
                // line built above.
                txnResp.txnOutCome = txnResp.txnOutCome ?? ex.Message;
            }
            return txnResp;
        }

        /// <summary>
        /// Asks the server to check a site key for this user, location, product and local machine
        /// name. It returns what ScanAPIResponse left in ErrCode: the server's ErrorCode for other
        /// statuses, "Unauthorized" on a 401, empty for an empty body, and null on a 200 or 202.
        /// Any exception returns an empty string.
        /// </summary>
        public static string CheckSiteKey(string UserId, string Location, string SiteKey, string ProductName)
        {
            ApiTxnLogArgs ApiResp;
            TxnResp txnResp = new TxnResp();
            string ApiRespHash = "";
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
            try
            {
                var client = new RestClient(ApiBaseUrl + "/LicenseV2/CheckSiteKey");

                var request = new RestRequest(Method.GET);
                request.AddHeader("Content-Type", "application/json; charset=utf-8");
                request.RequestFormat = DataFormat.Json;
                request.AddQueryParameter("UserId", UserId);
                request.AddQueryParameter("Location", Location);
                request.AddQueryParameter("SiteKey", SiteKey);
                request.AddQueryParameter("ProductName", ProductName);
                request.AddQueryParameter("HostName", System.Environment.MachineName);
                IRestResponse response = client.Execute(request);
                ApiResp = APITools.ScanAPIResponse(response);
                ApiRespHash = ApiResp.OutcomeMsg;
                ApiRespHash = ApiResp.ErrCode; //Key hash routed in error code
            }
            catch (Exception)
            {
            }
            return ApiRespHash;
        }
    }
}
