/*
 * Runs a request loop over standard input and output that signs, encrypts and decrypts data with a
 * certificate key on a caller's behalf. Main reads each length-prefixed JSON request with
 * ReadBuffer and hands it to ProcessMessage, which picks a handler by the action field. The
 * handler's string goes back through ReturnResult. Every handler gets its certificate through
 * ShowOrSelectCert, either by thumbprint or from a selection dialog. The handlers and ReturnResult
 * share the static IsSuccess, ErrMsg and nonce fields. ProcessMessage clears IsSuccess and sets
 * nonce, a handler sets IsSuccess on success or ErrMsg on failure, and ReturnResult then reads all
 * three to build the reply, so each message must pass through them in that order.
 */
using System;
using System.IO;
using System.Linq;
using System.Diagnostics;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Pkcs;
using System.Security.Cryptography.Xml;
using System.Xml;
using Org.BouncyCastle.X509;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Digests;
using Org.BouncyCastle.Crypto.Signers;
using Org.BouncyCastle.Crypto.Engines;
using Org.BouncyCastle.Crypto.Parameters;
using Org.BouncyCastle.Asn1;
using Org.BouncyCastle.Asn1.X509;
using BCRSA = Org.BouncyCastle.Crypto.Encodings.Pkcs1Encoding;
using Org.BouncyCastle.Cms;
using Org.BouncyCastle.OpenSsl;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;

namespace BridaZo.Chrome.Host
{
    class Program
    {
        /// <summary>
        /// Failure text that ReturnResult puts in the reply whenever IsSuccess is false; handlers
        /// set it in their catch blocks or when certificate selection fails.
        /// </summary>
        private static String ErrMsg;

        /// <summary>
        /// Folder under the user's roaming application data; Main creates it before the first log
        /// write, because File.AppendAllText does not create missing directories.
        /// </summary>
        private static string LogPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "BridaZo\\");
        /// <summary>
        /// Evaluated once when the class initializes, so a process that runs past midnight keeps
        /// appending to the file named for the day it started.
        /// </summary>
        private static string LogFile = Path.Combine(LogPath, "BridaZo.Chrome.Host.Log." + DateTime.Now.ToString("yyyyMMdd") + ".txt");
        /// <summary>
        /// Cleared by ProcessMessage for every request and set only by a handler that finished its
        /// work; ReturnResult uses it to choose between the handler's output and ErrMsg.
        /// </summary>
        private static bool IsSuccess = false;
        /// <summary>
        /// Copied from the request by ProcessMessage and written back unchanged by ReturnResult, so
        /// each reply carries the nonce of the request it answers.
        /// </summary>
        private static String nonce = "";

        /// <summary>
        /// Shared parser that turns the selected certificate's raw bytes into a BouncyCastle
        /// certificate for GetPdfSignature.
        /// </summary>
        public static X509CertificateParser BCX509CertParser = new X509CertificateParser();
        public static void Main(string[] args)
        {
            // Must run before WriteLog, which appends to a file inside this folder.
            if (!Directory.Exists(LogPath))
            {
                Directory.CreateDirectory(LogPath);
            }

            WriteLog("Entering in MAIN");

            JObject InData = null;

            // The loop ends when ReadBuffer yields null. That happens on a zero length prefix
            // (including end of input, where the prefix bytes stay zero), on JSON that
            // deserializes to null, or on any exception while reading.
            while ((InData = ReadBuffer()) != null)
            {
                WriteLog("Before ProcessMessage :data " + InData);
                String strOut = ProcessMessage(InData);
                // The action is read again here only to decide whether the result may be logged,
                // keeping decrypted plaintext out of the log file.
                String action = InData["action"]?.Value<string>();
                WriteLog("After ProcessMessage " + (action == "DecryptB64Data" ? "[decrypted data not logged]" : strOut));
                // The reply is written even for exit, so the caller gets a response before the
                // loop stops.
                ReturnResult(strOut);
                if (strOut == "exit")
                    break;
            }
        }

        /// <summary>
        /// Reads one request framed as a 4-byte length followed by that many bytes of UTF-8 JSON,
        /// returning null when no request could be read.
        /// </summary>
        public static JObject ReadBuffer()
        {
            JObject jObject = null;

            try
            {
                WriteLog("IN ReadBuffer()");
                var stdin = Console.OpenStandardInput();
                var length = 0;
                var lengthBytes = new byte[4];
                // BitConverter decodes the prefix in the machine's byte order; on a little-endian
                // machine the bytes 2C 01 00 00 give 0x012C, which is 300 bytes.
                stdin.Read(lengthBytes, 0, 4);
                length = BitConverter.ToInt32(lengthBytes, 0);
                WriteLog("IN ReadBuffer() length " + length);
                // A negative prefix makes this allocation throw, and the catch turns that into a
                // null return.
                var buffer = new byte[length];
                WriteLog("IN ReadBuffer() buffer " + buffer.ToString());
                using (var reader = new StreamReader(stdin))
                {
                    WriteLog("IN ReadBuffer() reader " + reader.ToString());
                    if (length > 0)
                    {
                        WriteLog("Before reader.Read ");
                        int offset = 0, count;
                        // A read can return fewer bytes than asked for, so reading repeats until
                        // the buffer is full or the stream ends; offset then holds the number of
                        // bytes actually received.
                        while (offset < buffer.Length && (count = stdin.Read(buffer, offset, buffer.Length - offset)) > 0)
                            offset += count;
                        // Only the received bytes are decoded, so a stream that ends early gives
                        // truncated JSON, which fails to parse and lands in the catch.
                        var json = System.Text.Encoding.UTF8.GetString(buffer, 0, offset);
                        WriteLog("After reader.Read " + json); 
                         jObject = JsonConvert.DeserializeObject<JObject>(json);
                        WriteLog("jObject " + (jObject == null ? "Null" : jObject.ToString()) );
                    }
                    stdin.Close();
                }
            }
            catch (Exception ex)
            {
                ErrMsg = ex.Message;
                WriteLog("ReadBuffer() Exception: " + GetStackTrace(ex) + Environment.NewLine + ex.ToString());
            }
            return jObject;
        }

        /// <summary>
        /// Sends one reply framed like the requests: a 4-byte little-endian length, then the
        /// compact UTF-8 JSON object holding status_cd, result and nonce.
        /// </summary>
        public static void ReturnResult(JToken data)
        {
            JObject outMessage = new JObject();

            if (!IsSuccess)
                WriteLog("ReturnResult: IsSuccess is False: " + ErrMsg);

            // status_cd is 1 on success and 0 otherwise; on failure, result holds ErrMsg behind
            // the host error label instead of the handler's output.
            outMessage["status_cd"] = IsSuccess ? 1 : 0;
            outMessage["result"] = IsSuccess ? data : "SDHost Error: " + ErrMsg;
            outMessage["nonce"] = nonce;
            
            try
            {
                // The prefix must count UTF-8 bytes, not characters, so the JSON is encoded before
                // the length is taken.
                byte[] data_ = System.Text.Encoding.UTF8.GetBytes(outMessage.ToString(Newtonsoft.Json.Formatting.None));
                var stdout = Console.OpenStandardOutput();
                // The length goes out low byte first whatever the machine order is; a 300-byte
                // reply gets the prefix 2C 01 00 00.
                stdout.WriteByte((byte)((data_.Length >> 0) & 0xFF));
                stdout.WriteByte((byte)((data_.Length >> 8) & 0xFF));
                stdout.WriteByte((byte)((data_.Length >> 16) & 0xFF));
                stdout.WriteByte((byte)((data_.Length >> 24) & 0xFF));
                stdout.Write(data_, 0, data_.Length);
                // Flushing sends the whole frame before the loop blocks on the next read.
                stdout.Flush();
            }
            catch (Exception ex)
            {
                outMessage["status_cd"] = 0;
                outMessage["result"] = "SDHost Error: " + ex.Message;
                WriteLog("ReturnResult(): Exception: " + GetStackTrace(ex));
            }
        }

        /// <summary>
        /// Pulls out every field any handler may need, with a missing field becoming an empty
        /// string or false, then dispatches on action and returns the handler's string.
        /// </summary>
        public static string ProcessMessage(JObject InData)
        {
            // Reset for every request so that a success flag left by the previous message cannot
            // carry into this reply.
            IsSuccess = false;

            WriteLog("IN ProcessMessage() data " + InData.ToString());
            var text = InData["text"]?.Value<string>() ?? "";
            var action = InData["action"]?.Value<string>() ?? "";
            var Hash = InData["hash"]?.Value<string>() ?? "";
            var CertThumbPrint = InData["certThumbPrint"]?.Value<string>() ?? "";

            var hashAlgorithm = InData["hashAlgorithm"]?.Value<string>() ?? "";
            var authToken = InData["authToken"]?.Value<string>() ?? "";
            var PAN = InData["PAN"]?.Value<string>() ?? "";
            var xmlSignParms = InData["xmlSignParms"]?.Value<string>() ?? "";
            var xmlDoc = InData["xmlDoc"]?.Value<string>() ?? "";

            var B64Data = InData["b64Data"]?.Value<string>() ?? "";
            // Value<bool?> accepts a JSON null as well as true or false; a missing field and null
            // both select PKCS#1 v1.5 padding.
            bool UseOAEPPadding = InData["useOAEPPadding"]?.Value<bool?>() ?? false;
            // Kept in the static field, not a local, because ReturnResult adds it to the reply
            // after this method has returned.
            nonce = InData["nonce"]?.Value<string>() ?? "";

            // An empty hashAlgorithm defaults to SHA256; otherwise hyphens are removed, so
            // "SHA-256" becomes "SHA256", the name form the OID mapping and signing calls below
            // accept.
            if (String.IsNullOrEmpty(hashAlgorithm))
            {
                hashAlgorithm = "SHA256";
            }
            else
            {
                hashAlgorithm = hashAlgorithm.Replace("-", "");
            }

            // Action names must match exactly, including case; an unknown or missing action falls
            // through to the echo branch.
            switch (action)
            {
                case "GSTReturnSign":
                    return GetGSTReturnSignature(Hash, hashAlgorithm, CertThumbPrint);

                case "ITReturnSign":
                    return GetITReturnSignature(Hash, PAN, hashAlgorithm, CertThumbPrint);

                case "IceGateSignJson":
                    return GetIceGateSignature(B64Data, CertThumbPrint);

                case "GetSelCertFromToken":
                    return GetSelCertFromToken(CertThumbPrint);

                case "PdfSignFromToken":
                    return GetPdfSignature(Hash, CertThumbPrint,hashAlgorithm);

                case "SignAuthToken":
                    return SignAuthToken(authToken, hashAlgorithm, CertThumbPrint);

                case "SignHash":
                    return SignHash(Hash, hashAlgorithm, CertThumbPrint);

                case "SignXML":
                    return SignXML(xmlDoc, xmlSignParms, CertThumbPrint);

                case "EncryptB64Data":
                    return EncryptB64Data(B64Data, UseOAEPPadding, CertThumbPrint);

                case "DecryptB64Data":
                    return DecryptB64Data(B64Data, UseOAEPPadding, CertThumbPrint);

                // Returning the literal exit makes Main send this reply and then leave its loop.
                case "exit":
                    return "exit";

                default:
                    return "echo: " + text;
            }
        }

        /// <summary>
        /// Produces a base64 CMS SignedData over the UTF-8 bytes of the hash string itself, not
        /// over its base64-decoded value, signed with the selected certificate.
        /// </summary>
        public static String GetGSTReturnSignature(String hash, String hashAlgorithm, String CertThumbPrint)
        {
            String signature = "";
            try
            {
                var fromToken = true;
                // A SignedCms built this way is not detached, so the encoded result carries the
                // content together with the signature.
                ContentInfo contentInfo = new ContentInfo(System.Text.Encoding.UTF8.GetBytes(hash));
                SignedCms signedCms = new SignedCms(contentInfo);
                SelCertResp selCert = ShowOrSelectCert.SelCertByThumbPrintOrShowUI(CertThumbPrint);

                if (selCert.IsSuccess)
                {
                    // The signer takes the certificate as is, so ComputeSignature only succeeds
                    // when its private key can be reached.
                    CmsSigner cmsSigner = new CmsSigner(selCert.SelCertficate);
                    // The Oid constructor accepts a friendly name such as SHA256 as well as a
                    // dotted OID string.
                    cmsSigner.DigestAlgorithm = new Oid(hashAlgorithm);
                    // Only the signer's own certificate goes into the SignedData, without its
                    // chain.
                    cmsSigner.IncludeOption = X509IncludeOption.EndCertOnly;
                    // Passing true asks SignedCms not to show its own certificate selection
                    // prompt.
                    signedCms.ComputeSignature(cmsSigner, fromToken);
                    // Encode returns the DER SignedData, which the reply carries as base64 text.
                    signature = Convert.ToBase64String(signedCms.Encode());
                    IsSuccess = true;
                }
                else
                {
                    ErrMsg = "Certificate Selection Error";
                }
            }
            catch (Exception ex)
            {
                WriteLog("GetGSTReturnSignature() Exception: " + GetStackTrace(ex));
                ErrMsg = ex.Message;
            }
            return signature;
        }

        /// <summary>
        /// Signs a digest the caller supplies. The certificate is matched by PAN when one is given,
        /// and otherwise by thumbprint or from the dialog.
        /// </summary>
        public static String GetITReturnSignature(String hash, String PAN, String hashAlgorithm, String CertThumbPrint)
        {
            String signature = "";
            try
            {
                SelCertResp selCert = ShowOrSelectCert.GetPANCertificate(PAN, CertThumbPrint);
                if (selCert.IsSuccess)
                {
                    // The as cast gives null when the key is not an RSACryptoServiceProvider;
                    // SignHash then throws, and the catch reports it through ErrMsg.
                    RSACryptoServiceProvider RSA_Private = selCert.SelCertficate.PrivateKey as RSACryptoServiceProvider; 
                    // hash must be base64 of a digest already computed with hashAlgorithm, whose
                    // length must fit that algorithm (32 bytes for SHA256), because SignHash does
                    // not hash again.
                    Byte[] MsgDigest = Convert.FromBase64String(hash);
                    // MapNameToOID turns the name into the dotted OID that SignHash uses to build
                    // the PKCS#1 DigestInfo.
                    byte[] signedHash = RSA_Private.SignHash(MsgDigest, CryptoConfig.MapNameToOID(hashAlgorithm));
                    IsSuccess = true;
                    signature =Convert.ToBase64String(signedHash);
                }
                else
                {
                    ErrMsg = "Certificate Selection Error";
                }
            }
            catch (Exception ex)
            {
                WriteLog("GetITReturnSignature() Exception: " + GetStackTrace(ex));
                ErrMsg = ex.Message;
            }
            return signature;
        }

        /// <summary>
        /// Signs a base64-decoded payload with the selected certificate's RSA key.
        /// </summary>
        public static String GetIceGateSignature(String B64Data, String CertThumbPrint)
        {
            String signature = "";

            try
            {
                SelCertResp selCert = ShowOrSelectCert.SelCertByThumbPrintOrShowUI(CertThumbPrint);
                if (selCert.IsSuccess)
                {
                    RSACryptoServiceProvider RSA_Private = selCert.SelCertficate.PrivateKey as RSACryptoServiceProvider;
                    SHA256Managed SHA256 = new SHA256Managed();
                    Byte[] MsgDigest = SHA256.ComputeHash(Convert.FromBase64String(B64Data));
                    // The input to SignData is the SHA-256 digest of the payload, and SignData
                    // hashes that input with SHA-1 before signing, so the signature covers the
                    // SHA-1 of the digest.
                    signature = Convert.ToBase64String(RSA_Private.SignData(MsgDigest, CryptoConfig.MapNameToOID("SHA1")));
                    IsSuccess = true;
                }
                else
                {
                    ErrMsg = "Certificate Selection Error";
                }
            }
            catch (Exception ex)
            {
                WriteLog("GetIceGateSignature() Exception: " + GetStackTrace(ex));
                ErrMsg = ex.Message;
            }
            return signature;
        }

        /// <summary>
        /// Returns JSON describing the chosen certificate, or the JSON literal null when none was
        /// chosen; it has no catch of its own, so exceptions propagate to the caller.
        /// </summary>
        private static String GetSelCertFromToken(String CertThumbPrint)
        {
            SelCertAttribs selCertAttribs = null;

            SelCertResp selCert = ShowOrSelectCert.SelCertByThumbPrintOrShowUI(CertThumbPrint);

            if (selCert.IsSuccess)
            {
                // PublicKey holds the encoded key value without its algorithm identifier,
                // ValidFrom and ExpDate are local times, and eMail is empty when the subject has
                // no e-mail name.
                selCertAttribs = new SelCertAttribs
                {
                    SelCertSubject = selCert.SelCertficate.Subject,
                    CertThumbPrint = selCert.SelCertficate.Thumbprint,
                    PublicKey = Convert.ToBase64String(selCert.SelCertficate.PublicKey.EncodedKeyValue.RawData),
                    Cert = Convert.ToBase64String(selCert.SelCertficate.RawData),
                    ValidFrom = selCert.SelCertficate.NotBefore,
                    ExpDate = selCert.SelCertficate.NotAfter,
                    eMail = selCert.SelCertficate.GetNameInfo(X509NameType.EmailName, false)
                };
                IsSuccess = true;
            }
            else
            {
                ErrMsg = "Certificate Selection Error";
            }
            return JsonConvert.SerializeObject(selCertAttribs);
        }

        /// <summary>
        /// Builds a PKCS#7 signature for a PDF from a digest computed elsewhere, so only the
        /// digest, never the document, reaches this method.
        /// </summary>
        public static String GetPdfSignature(String Hash, String CertThumbPrint, String hashAlgorithm)
        {
            String signature = "";

            try
            {
                Byte[] MsgDigest = Convert.FromBase64String(Hash);
                SelCertResp selCert = ShowOrSelectCert.SelCertByThumbPrintOrShowUI(CertThumbPrint);
                if (selCert.IsSuccess)
                {
                    // The store certificate is parsed again into BouncyCastle form because
                    // PdfPKCS7 takes BouncyCastle certificates.
                    Org.BouncyCastle.X509.X509Certificate[] clientCerts = new Org.BouncyCastle.X509.X509Certificate[] { BCX509CertParser.ReadCertificate(selCert.SelCertficate.RawData) };
                    PdfPKCS7 pKCS7 = new PdfPKCS7(clientCerts,hashAlgorithm);
                    // The digest goes into the authenticated attributes; the DER encoding of that
                    // attribute set is what gets signed, as CMS requires when signed attributes
                    // are present.
                    Asn1Set asn1Set = pKCS7.GetAuthenticatedAttributeSet(MsgDigest);
                    byte[] signedHash = CertUtils.Sign(asn1Set.GetEncoded("DER"), selCert.SelCertficate, hashAlgorithm);

                    // The signed value, the original digest and the given OID string are combined
                    // into the encoded PKCS#7 structure returned as base64.
                    signature = Convert.ToBase64String(pKCS7.GetEncodedPKCS7(signedHash, MsgDigest, "1.2.840.113549.1.1.1"));
                    IsSuccess = true;
                }
                else
                {
                    ErrMsg = "Certificate Not Selected.";
                }
            }
            catch (Exception ex)
            {
                WriteLog("GetPdfSignature() Exception: " + GetStackTrace(ex));
                ErrMsg = ex.Message;
            }
            return signature;
        }


        // GetPdfSignature::End

        public static String SignAuthToken(String AuthToken, String hashAlgorithmName, String CertThumbPrint)
        {

            // Signs the token's UTF-8 bytes; unlike SignHash, the input is raw text, which
            // SignData hashes with hashAlgorithmName before signing.
            String b64_sign = "";
            Byte[] DataBytes = System.Text.Encoding.UTF8.GetBytes(AuthToken);
            try
            {
                SelCertResp selCert = ShowOrSelectCert.SelCertByThumbPrintOrShowUI(CertThumbPrint);
                if (selCert.IsSuccess)
                {
                    // The direct cast throws InvalidCastException for a key that is not an
                    // RSACryptoServiceProvider, and the catch reports it.
                    RSACryptoServiceProvider RSA_Private = (RSACryptoServiceProvider)selCert.SelCertficate.PrivateKey; 
                    b64_sign = Convert.ToBase64String(RSA_Private.SignData(DataBytes, hashAlgorithmName));
                    IsSuccess = true;
                }
                else
                {
                    ErrMsg = "Certificate Selection Error";
                }
            }
            catch (Exception ex)
            {
                WriteLog("SignAuthToken() Exception: " + GetStackTrace(ex));
                ErrMsg = ex.Message;
            }
            return b64_sign;
        }

        //SignHash::Begin
        public static String SignHash(String Hash, String hashAlgorithmName, String CertThumbPrint)
        {

            // Signs a base64 digest that was already computed, like GetITReturnSignature but
            // without the PAN lookup; invalid base64 throws FormatException before any certificate
            // is selected.
            String b64_sign = "";
            Byte[] DataBytes;
            try
            {
                DataBytes = Convert.FromBase64String(Hash);
                SelCertResp selCert = ShowOrSelectCert.SelCertByThumbPrintOrShowUI(CertThumbPrint);
                if (selCert.IsSuccess)
                {
                    RSACryptoServiceProvider RSA_Private = (RSACryptoServiceProvider)selCert.SelCertficate.PrivateKey;
                    b64_sign = Convert.ToBase64String(RSA_Private.SignHash(DataBytes, CryptoConfig.MapNameToOID(hashAlgorithmName)));
                    IsSuccess = true;
                }
                else
                {
                    ErrMsg = "Certificate Selection Error";
                } 
            }
            catch (Exception ex)
            {
                WriteLog("SignHash() Exception: " + GetStackTrace(ex));
                ErrMsg = ex.Message;
            }
            return b64_sign;
        }

        /// <summary>
        /// Signs the base64-decoded XML document and returns the Signature element's XML by itself;
        /// the element is not inserted into the document.
        /// </summary>
        public static String SignXML(String XmlDoc, String XmlSignParms, String CertThumbPrint)
        {
            String signature = "";
            try
            {
                SelCertResp selCert = ShowOrSelectCert.SelCertByThumbPrintOrShowUI(CertThumbPrint);
                if (!selCert.IsSuccess)
                {
                    ErrMsg = "Certificate Selection Error";
                    return signature;
                }

                //XmlSignParms structire JSon format 
                XMLSignParms objXMLSignParms = JsonConvert.DeserializeObject<XMLSignParms>(XmlSignParms);

                // XmlSignParms must be JSON supplying X509IncludeOption, CanonicalizationMethod,
                // SignatureMethod and XmlReferences; a null parameter object, include option or
                // reference list makes the code below throw into the catch.
                XmlDocument xmlDoc = new XmlDocument();
                // With no resolver, the loader does not fetch external DTDs or entities that the
                // document refers to.
                xmlDoc.XmlResolver = null;
                // The document arrives as base64, so its bytes, including any declared encoding,
                // reach the parser unchanged.
                MemoryStream stream = new MemoryStream(Convert.FromBase64String(XmlDoc));
                xmlDoc.Load(stream);

                SignedXml signedXml = new SignedXml(xmlDoc);
                KeyInfo Keyinfo = new KeyInfo();
                // SigningKey is the certificate's private key object, and the SignatureMethod set
                // below has to suit that key type for ComputeSignature to work.
                signedXml.SigningKey = selCert.SelCertficate.PrivateKey;

                // The include option is parsed from its enum name, such as "EndCertOnly"; the
                // match is case-sensitive, and an unknown name throws ArgumentException.
                KeyInfoX509Data keyInfoX509Data = new KeyInfoX509Data(selCert.SelCertficate,
                    (X509IncludeOption)Enum.Parse(typeof(X509IncludeOption), objXMLSignParms.X509IncludeOption));

                Keyinfo.AddClause(keyInfoX509Data);
                // KeyInfo carries both the certificate data and the bare RSA public key, so a
                // verifier can use either one.
                Keyinfo.AddClause(new RSAKeyValue((RSA)selCert.SelCertficate.PublicKey.Key));
                signedXml.KeyInfo = Keyinfo;
                signedXml.SignedInfo.CanonicalizationMethod = objXMLSignParms.CanonicalizationMethod ?? "";
                signedXml.SignedInfo.SignatureMethod = objXMLSignParms.SignatureMethod ?? "";
                foreach (XmlReference xmlRef in objXMLSignParms.XmlReferences)
                {
                    Reference reference = new Reference();
                    // A missing Uri becomes the empty reference, which in XML Signature means the
                    // whole containing document.
                    reference.Uri = xmlRef.Uri ?? "";
                    reference.DigestMethod = xmlRef.DigestMethod;

                    // Transforms are attached before the reference is registered, in the order the
                    // parameters list them.
                    AddTransformsToReference(xmlRef, reference);
                    signedXml.AddReference(reference);
                }

                // ComputeSignature digests every reference, canonicalizes SignedInfo and signs it
                // with SigningKey.
                signedXml.ComputeSignature();
                IsSuccess = true;
                signature = signedXml.GetXml().OuterXml;
            }
            catch (Exception ex)
            {
                WriteLog("SignXML() Exception: " + GetStackTrace(ex));
                ErrMsg = ex.Message;
            }
            return signature;
        }

        /// <summary>
        /// Maps transform names to transform objects in list order; names must match exactly, and
        /// any unrecognized name is skipped without error.
        /// </summary>
        private static void AddTransformsToReference(XmlReference xmlRef , Reference Ref)
        {
            foreach (String transform in xmlRef.Transforms)
            {
                switch (transform)
                {
                    case "XmlDecryptionTransform":
                        Ref.AddTransform(new XmlDecryptionTransform());
                        break;
                    case "XmlDsigBase64Transform":
                        Ref.AddTransform(new XmlDsigBase64Transform());
                        break;
                    case "XmlDsigC14NTransform":
                        Ref.AddTransform(new XmlDsigC14NTransform());
                        break;
                    case "XmlDsigC14NWithCommentsTransform":
                        Ref.AddTransform(new XmlDsigC14NWithCommentsTransform());
                        break;
                    case "XmlDsigEnvelopedSignatureTransform":
                        Ref.AddTransform(new XmlDsigEnvelopedSignatureTransform());
                        break;
                    case "XmlDsigExcC14NTransform":
                        Ref.AddTransform(new XmlDsigExcC14NTransform());
                        break;
                    case "XmlDsigExcC14NWithCommentsTransform":
                        Ref.AddTransform(new XmlDsigExcC14NWithCommentsTransform());
                        break;
                    case "XmlDsigXPathTransform":
                        Ref.AddTransform(new XmlDsigXPathTransform());
                        break;
                    case "XmlDsigXsltTransform":
                        Ref.AddTransform(new XmlDsigXsltTransform());
                        break;
                    case "XmlLicenseTransform":
                        Ref.AddTransform(new XmlLicenseTransform());
                        break;
                }
            }
        }

        /// <summary>
        /// Encrypts the decoded bytes with the selected certificate's RSA key; Encrypt uses the
        /// public part, and the flag chooses OAEP or PKCS#1 v1.5 padding.
        /// </summary>
        public static String EncryptB64Data(String B64Data, Boolean UseOAEPPadding, String CertThumbPrint)
        {
            String b64_Encrypted = "";
            try
            {
                SelCertResp selCert = ShowOrSelectCert.SelCertByThumbPrintOrShowUI(CertThumbPrint);
                Byte[] B64DataBytes = Convert.FromBase64String(B64Data);
                if (selCert.IsSuccess)
                {
                    RSACryptoServiceProvider RSA_Private = (RSACryptoServiceProvider)selCert.SelCertficate.PrivateKey;
                    // Key size and padding limit the input length: a 2048-bit key allows 245 bytes
                    // with PKCS#1 v1.5 (256 − 11) and 214 with OAEP SHA-1 (256 − 42); longer input
                    // throws.
                    b64_Encrypted = Convert.ToBase64String(RSA_Private.Encrypt(B64DataBytes, UseOAEPPadding));
                    IsSuccess = true;
                }
                else
                {
                    ErrMsg = "Certificate Selection Error";
                }
            }
            catch (Exception ex)
            {
                WriteLog("EncryptB64Data() Exception: " + GetStackTrace(ex));
                ErrMsg = ex.Message;
            }
            return b64_Encrypted;
        }

        /// <summary>
        /// Reverses EncryptB64Data with the certificate's private key and needs the same padding
        /// flag; the plaintext is returned as base64, so binary data survives the JSON reply.
        /// </summary>
        public static String DecryptB64Data(String B64Data, Boolean UseOAEPPadding, String CertThumbPrint)
        {
            String b64_Decrypted = "";
            try
            {
                WriteLog("Entered function DecryptB64Data");

                SelCertResp selCert = ShowOrSelectCert.SelCertByThumbPrintOrShowUI(CertThumbPrint);
                Byte[] B64DataBytes = Convert.FromBase64String(B64Data);

                if (selCert.IsSuccess)
                {
                    RSACryptoServiceProvider RSA_Private = (RSACryptoServiceProvider)selCert.SelCertficate.PrivateKey;
                    // A padding mismatch or the wrong key makes Decrypt throw
                    // CryptographicException, which is reported through ErrMsg.
                    b64_Decrypted = Convert.ToBase64String(RSA_Private.Decrypt(B64DataBytes, UseOAEPPadding));
                    IsSuccess = true;
                }
                else
                {
                    ErrMsg = "Certificate Selection Error";
                }
            }
            catch (Exception ex)
            {
                WriteLog("DecryptB64Data() Exception: " + GetStackTrace(ex));
                ErrMsg = ex.Message;
            }
            return b64_Decrypted;
        }

        /// <summary>
        /// Appends one timestamped line, opening and closing the file on each call; a write failure
        /// throws to the caller.
        /// </summary>
        public static void WriteLog(String message)
        {
            File.AppendAllText(LogFile, DateTime.Now.ToString("dd/MM/yyyy HH:mm:ss  ") + message + Environment.NewLine);
        }

        /// <summary>
        /// Lists only the frames that carry source file and position information, so without debug
        /// symbols it returns an empty string.
        /// </summary>
        public static String GetStackTrace(Exception x)
        {
            StackFrame[] st = new StackTrace(x, true).GetFrames();
            System.Text.StringBuilder sb = new System.Text.StringBuilder();
            foreach (StackFrame frame in st)
            {
                // A zero value means the frame has no source position, so that frame is skipped.
                if (frame.GetFileLineNumber() >= 1)
                {
                    sb.Append("File: " + frame.GetFileName());
                    sb.Append(", Method:" + frame.GetMethod().Name);
                    sb.Append(", LineNumber: " + frame.GetFileLineNumber());
                    sb.Append("  -->  ");
                }
            }
            return sb.ToString();
        }
    }
}
