/*
 * Plain data describing a chosen certificate; the host test reads the CertThumbPrint, Cert,
 * PublicKey and eMail keys of its reply.
 */
using System;

namespace BridaZo.Chrome.Host
{
    public class SelCertAttribs
    {
        public string SelCertSubject { get; set; }
        public string CertThumbPrint { get; set; }
        public string PublicKey { get; set; }
        public string Cert { get; set; }
        public DateTime ValidFrom { get; set; }
        public DateTime ExpDate { get; set; }
        public string eMail { get; set; }
    }
}
