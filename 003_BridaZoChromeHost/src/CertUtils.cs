using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;

namespace BridaZo.Chrome.Host
{
    public class CertUtils
    {
        // PKCS#1 v1.5 signature over Hash(data) with the certificate's own key (kept in its CSP, not exported)
        public static byte[] Sign(byte[] data, X509Certificate2 cert, string hashAlgorithm)
        {
            RSACryptoServiceProvider RSA_Private = (RSACryptoServiceProvider)cert.PrivateKey;
            return RSA_Private.SignData(data, hashAlgorithm);
        }
    }
}
