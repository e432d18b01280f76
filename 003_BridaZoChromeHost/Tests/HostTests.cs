/*
 * Builds a test certificate authority and a signing certificate once, imports the signer's PKCS#12
 * into a Mono certificate store under a temporary HOME, then runs the host executable under mono
 * for each test. Start and Run launch every child process with that HOME, and Run fails the test
 * on a non-zero exit. CallAll writes length-prefixed JSON messages to the host and splits its
 * stdout back into one JSON reply per message. Ok and Sig unwrap a successful reply, and the tests
 * check results with the signer's public key, BouncyCastle CMS parsing or SignedXml. The fields
 * set in OneTimeSetUp are shared by all tests, and OneTimeTearDown deletes the whole directory.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using System.Security.Cryptography.Xml;
using System.Text;
using System.Xml;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using NUnit.Framework;
using Org.BouncyCastle.Cms;
using Org.BouncyCastle.Crypto.Parameters;
using Org.BouncyCastle.OpenSsl;

namespace BridaZo.Chrome.Host.Tests
{
    // Each action goes through the host exe's own stdin/stdout framing, on a CA-issued certificate in a Mono
    // store under a temporary HOME, and the result is checked with the certificate's public key.
    [TestFixture]
    public class HostTests
    {
        /// <summary>
        /// The ITReturnSign case with an empty thumbprint sends this PAN, and the certificate
        /// carries it only as the SHA-256 hex digest in its subject serialNumber.
        /// </summary>
        const string Pan = "ABCDE1234F";
        /// <summary>
        /// dir is the working directory of every child process, so openssl's relative file names
        /// land there; home is passed to children as HOME.
        /// </summary>
        string dir, home, thumb;
        X509Certificate2 cert;
        /// <summary>
        /// Taken from the PEM file rather than from the store, so checks do not go through the
        /// host's own key lookup.
        /// </summary>
        RSACryptoServiceProvider pub;

        [OneTimeSetUp]
        public void MakeCertificateInMonoStore()
        {
            dir = Path.Combine(Path.GetTempPath(), "bzhost-" + Guid.NewGuid().ToString("N"));
            home = Path.Combine(dir, "home");
            Directory.CreateDirectory(home);
            // Lower-case hex with BitConverter's dashes removed, so "AB-CD-…" becomes "abcd…", 64
            // characters for SHA-256.
            string panHex = BitConverter.ToString(SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(Pan))).Replace("-", "").ToLower();
            // -nodes leaves ca.key unencrypted so the later req can read it; CA:TRUE with
            // keyCertSign lets this certificate issue the leaf.
            Run("openssl", "req -x509 -newkey rsa:2048 -nodes -keyout ca.key -out ca.pem -days 2 -subj /CN=TestCA -addext basicConstraints=critical,CA:TRUE -addext keyUsage=critical,keyCertSign,cRLSign");
            // Mono's store drops a key whose D, DP, DQ or InverseQ has a leading zero byte (btls rejects it): take another
            RsaPrivateCrtKeyParameters k;
            // A 2048-bit key has a 256-byte D and 128-byte DP, DQ and QInv, so a D of at most 2040
            // bits or a CRT value of at most 1016 bits has a zero top byte; genrsa then overwrites
            // leaf.key and the loop tries again.
            do
            {
                Run("openssl", "genrsa -out leaf.key 2048");
                using (var key = File.OpenText(Path.Combine(dir, "leaf.key")))
                    k = (RsaPrivateCrtKeyParameters)new PemReader(key).ReadObject();
            } while (k.Exponent.BitLength <= 2040 || k.DP.BitLength <= 1016 || k.DQ.BitLength <= 1016 || k.QInv.BitLength <= 1016);
            // -CA and -CAkey make req issue the leaf from the test CA instead of self-signing it;
            // the emailAddress is what the GetSelCertFromToken test expects back as eMail.
            Run("openssl", "req -x509 -key leaf.key -out leaf.pem -days 2 -CA ca.pem -CAkey ca.key -subj /CN=Signer/serialNumber=" + panHex +
                "/emailAddress=signer@example.com -addext basicConstraints=CA:FALSE -addext keyUsage=critical,digitalSignature,nonRepudiation,keyEncipherment");
            // Uses the older SHA-1/3DES PKCS#12 encryption and MAC, the form Mono's certmgr import
            // is given here.
            Run("openssl", "pkcs12 -export -in leaf.pem -inkey leaf.key -out leaf.pfx -passout pass:pw -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1");
            // Because HOME is overridden, certmgr writes into the user "My" store under the
            // temporary home.
            Run("certmgr", "-add -c -p pw My leaf.pfx");
            // A relative link inside the store directory, so a store opened as MY finds the My
            // directory certmgr just filled on a case-sensitive file system.
            Run("ln", "-s My " + home + "/.config/.mono/certs/MY");
            // Adds the test CA to the user's trusted roots under the same HOME, so the leaf can
            // chain to a trusted root there.
            Run("cert-sync", "--user ca.pem");
            // Loaded from PEM, so this object holds only the public certificate, never the private
            // key.
            cert = new X509Certificate2(Path.Combine(dir, "leaf.pem"));
            thumb = cert.Thumbprint;
            pub = (RSACryptoServiceProvider)cert.PublicKey.Key;
        }

        [OneTimeTearDown]
        public void RemoveHome() => Directory.Delete(dir, true);

        Process Start(string file, string args)
        {
            // All three streams are redirected; callers must drain stdout and stderr or the child
            // can block on a full pipe.
            var psi = new ProcessStartInfo(file, args) { UseShellExecute = false, WorkingDirectory = dir, RedirectStandardInput = true, RedirectStandardOutput = true, RedirectStandardError = true };
            psi.EnvironmentVariables["HOME"] = home;
            psi.EnvironmentVariables["MONO_IOMAP"] = "all";
            // With XDG_CONFIG_HOME gone, Mono falls back to HOME/.config, the directory certmgr
            // and the symlink use.
            psi.EnvironmentVariables.Remove("XDG_CONFIG_HOME");
            return Process.Start(psi);
        }

        void Run(string file, string args)
        {
            Process p = Start(file, args);
            // Closing stdin gives the tool an immediate end of input instead of waiting on the
            // test.
            p.StandardInput.Close();
            // Stderr is read asynchronously while stdout is read to the end, since reading one
            // pipe fully first could deadlock if the other fills.
            var err = p.StandardError.ReadToEndAsync();
            p.StandardOutput.ReadToEnd();
            p.WaitForExit();
            Assert.That(p.ExitCode, Is.EqualTo(0), file + " " + args + "\n" + err.Result);
        }

        // the browser's part: each message as 4-byte little-endian length + UTF-8 JSON in, one framed reply each out
        JObject Call(object message) => CallAll(message)[0];

        JObject[] CallAll(params object[] messages)
        {
            // Every call starts a fresh host process from the test assembly's directory; the path
            // is quoted so spaces survive.
            Process p = Start("mono", "\"" + Path.Combine(TestContext.CurrentContext.TestDirectory, "BridaZo.Chrome.Host.exe") + "\"");
            Stream stdin = p.StandardInput.BaseStream;
            foreach (object message in messages)
            {
                byte[] body = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(message));
                // BitConverter uses machine byte order, which is little-endian on the usual hosts;
                // a 300-byte body gives the header 2C 01 00 00.
                stdin.Write(BitConverter.GetBytes(body.Length), 0, 4);
                stdin.Write(body, 0, body.Length);
            }
            // Closing stdin marks the end of the messages; once the host exits, stdout ends and
            // CopyTo returns.
            stdin.Close();
            var err = p.StandardError.ReadToEndAsync();
            var reply = new MemoryStream();
            p.StandardOutput.BaseStream.CopyTo(reply);
            p.WaitForExit();
            byte[] o = reply.ToArray();
            var replies = new System.Collections.Generic.List<JObject>();
            // Each step reads a 4-byte length and skips 4 + length bytes; fewer than 4 bytes left
            // ends the walk.
            for (int at = 0, length; at + 4 <= o.Length; at += 4 + length)
            {
                length = BitConverter.ToInt32(o, at);
                // A length that runs past the end of the output fails the test, showing the host's
                // stderr.
                Assert.That(at + 4 + length <= o.Length, err.Result);
                replies.Add(JObject.Parse(Encoding.UTF8.GetString(o, at + 4, length)));
            }
            // Exactly one reply per message, in order, is required.
            Assert.That(replies.Count, Is.EqualTo(messages.Length), err.Result);
            return replies.ToArray();
        }

        string Ok(object message)
        {
            JObject r = Call(message);
            // status_cd 1 marks success; on any other value the result text becomes the failure
            // message.
            Assert.That((int)r["status_cd"], Is.EqualTo(1), (string)r["result"]);
            return (string)r["result"];
        }

        byte[] Sig(object message) => Convert.FromBase64String(Ok(message));
        static byte[] Sha256(string s) => SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(s));
        static string B64(string s) => Convert.ToBase64String(Encoding.UTF8.GetBytes(s));

        void VerifyCms(CmsSignedData cms)
        {
            var signer = new Org.BouncyCastle.X509.X509CertificateParser().ReadCertificate(cert.RawData);
            // Exactly one signer is required, and it must verify against the leaf certificate
            // converted to BouncyCastle's type.
            Assert.That(cms.GetSignerInfos().Count, Is.EqualTo(1));
            foreach (SignerInformation s in cms.GetSignerInfos().GetSigners())
                Assert.That(s.Verify(signer), Is.True);
        }

        [Test]
        public void GetSelCertFromToken_DescribesTheStoreCertificate()
        {
            JObject a = JObject.Parse(Ok(new { action = "GetSelCertFromToken", certThumbPrint = thumb }));
            Assert.That((string)a["CertThumbPrint"], Is.EqualTo(thumb));
            Assert.That(Convert.FromBase64String((string)a["Cert"]), Is.EqualTo(cert.RawData));
            Assert.That((string)a["PublicKey"], Is.EqualTo(Convert.ToBase64String(cert.PublicKey.EncodedKeyValue.RawData)));
            Assert.That((string)a["eMail"], Is.EqualTo("signer@example.com"));
        }

        [Test]
        public void SignAuthToken_SignsTheTokenText() =>
            Assert.That(pub.VerifyData(Encoding.UTF8.GetBytes("token"), "SHA256", Sig(new { action = "SignAuthToken", authToken = "token", hashAlgorithm = "SHA-256", certThumbPrint = thumb })));

        [Test]
        public void SignHash_SignsTheBase64Digest() =>
            Assert.That(pub.VerifyHash(Sha256("document"), CryptoConfig.MapNameToOID("SHA256"),
                Sig(new { action = "SignHash", hash = Convert.ToBase64String(Sha256("document")), certThumbPrint = thumb })));

        [Test]
        public void TwoMessagesInARow_MultiByteText_EachSigned()
        {
            // Two frames go to one host process; "Grüße ₹" is 7 characters but 11 UTF-8 bytes, so
            // the framing must count bytes. Neither message names a hashAlgorithm, yet both verify
            // as SHA-256, and the second reply must echo its nonce.
            JObject[] r = CallAll(new { action = "SignAuthToken", authToken = "Grüße ₹", certThumbPrint = thumb, nonce = "1" },
                                  new { action = "SignAuthToken", authToken = "token", certThumbPrint = thumb, nonce = "2" });
            Assert.That(pub.VerifyData(Encoding.UTF8.GetBytes("Grüße ₹"), "SHA256", Convert.FromBase64String((string)r[0]["result"])));
            Assert.That(pub.VerifyData(Encoding.UTF8.GetBytes("token"), "SHA256", Convert.FromBase64String((string)r[1]["result"])));
            Assert.That((string)r[1]["nonce"], Is.EqualTo("2"));
        }

        [TestCase(Pan)]
        [TestCase("")]
        public void ITReturnSign_SignsTheDigest_ByPanOrThumbprint(string pan) =>
            Assert.That(pub.VerifyHash(Sha256("return"), CryptoConfig.MapNameToOID("SHA256"),
                Sig(new { action = "ITReturnSign", hash = Convert.ToBase64String(Sha256("return")), PAN = pan, certThumbPrint = pan == "" ? thumb : "" })));

        [Test]
        public void IceGateSignJson_SignsTheDataDigestWithSha1() =>
            Assert.That(pub.VerifyData(Sha256("{\"a\":1}"), "SHA1", Sig(new { action = "IceGateSignJson", b64Data = B64("{\"a\":1}"), certThumbPrint = thumb })));

        [Test]
        public void GSTReturnSign_GivesAttachedCms()
        {
            // The hash field here is plain text, and the reply must carry it as the CMS
            // encapsulated content.
            var cms = new CmsSignedData(Sig(new { action = "GSTReturnSign", hash = "gst return", certThumbPrint = thumb }));
            var content = new MemoryStream();
            cms.SignedContent.Write(content);
            Assert.That(content.ToArray(), Is.EqualTo(Encoding.UTF8.GetBytes("gst return")));
            VerifyCms(cms);
        }

        [Test]
        public void PdfSignFromToken_GivesDetachedCmsOverThePdfDigest() =>
            VerifyCms(new CmsSignedData(new CmsProcessableByteArray(Encoding.UTF8.GetBytes("pdf byte range")),
                Sig(new { action = "PdfSignFromToken", hash = Convert.ToBase64String(Sha256("pdf byte range")), hashAlgorithm = "SHA-256", certThumbPrint = thumb })));

        [Test]
        public void SignXML_GivesEnvelopedSignature()
        {
            const string xml = "<Return><Data>42</Data></Return>";
            // Matches the XMLSignParms properties and is sent as a JSON string inside the JSON
            // message.
            var parms = new
            {
                X509IncludeOption = "EndCertOnly",
                CanonicalizationMethod = SignedXml.XmlDsigExcC14NTransformUrl,
                SignatureMethod = "http://www.w3.org/2001/04/xmldsig-more#rsa-sha256",
                XmlReferences = new[] { new { Uri = "", DigestMethod = "http://www.w3.org/2001/04/xmlenc#sha256", Transforms = new[] { "XmlDsigEnvelopedSignatureTransform", "XmlDsigExcC14NTransform" } } }
            };
            var sig = new XmlDocument();
            sig.LoadXml(Ok(new { action = "SignXML", xmlDoc = B64(xml), xmlSignParms = JsonConvert.SerializeObject(parms), certThumbPrint = thumb }));
            var doc = new XmlDocument();
            doc.LoadXml(xml);
            var signed = new SignedXml(doc);
            // The reply is only the Signature element; it is appended to the test's own copy of
            // the document, and the enveloped transform removes it again when the digest is
            // checked. The true argument checks the signature alone, not the chain.
            signed.LoadXml((XmlElement)doc.DocumentElement.AppendChild(doc.ImportNode(sig.DocumentElement, true)));
            Assert.That(signed.CheckSignature(cert, true));
        }

        [Test]
        public void EncryptB64Data_DecryptB64Data_RoundTrip()
        {
            // The base64 ciphertext goes back unchanged as b64Data; Sig's base64 decoding then
            // yields the plaintext bytes.
            string enc = Ok(new { action = "EncryptB64Data", b64Data = B64("secret"), useOAEPPadding = true, certThumbPrint = thumb });
            Assert.That(Sig(new { action = "DecryptB64Data", b64Data = enc, useOAEPPadding = true, certThumbPrint = thumb }), Is.EqualTo(Encoding.UTF8.GetBytes("secret")));
        }

        [Test]
        public void UnknownThumbprint_AnswersSelectionError()
        {
            // Forty zeros have the length of a SHA-1 thumbprint in hex but match no certificate;
            // the error reply must still echo the nonce.
            JObject r = Call(new { action = "SignAuthToken", authToken = "token", certThumbPrint = new string('0', 40), nonce = "n7" });
            Assert.That((int)r["status_cd"], Is.EqualTo(0));
            Assert.That((string)r["result"], Is.EqualTo("SDHost Error: Certificate Selection Error"));
            Assert.That((string)r["nonce"], Is.EqualTo("n7"));
        }
    }
}
