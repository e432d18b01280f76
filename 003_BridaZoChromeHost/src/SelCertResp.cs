/*
 * Result of a certificate lookup: success flag and the certificate found.
 */
using System.Security.Cryptography.X509Certificates;

namespace BridaZo.Chrome.Host
{
    public class SelCertResp
    {
        public bool IsSuccess { get; set; }
        public X509Certificate2 SelCertficate { get; set; }
    }
}
