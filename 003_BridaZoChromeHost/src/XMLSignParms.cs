/*
 * XML signature settings, with the same names as the xmlSignParms JSON the host test sends:
 * include option, method URIs, and per-reference URI, digest and transforms.
 */
using System.Collections.Generic;

namespace BridaZo.Chrome.Host
{
    public class XMLSignParms
    {
        public string X509IncludeOption { get; set; }
        public string CanonicalizationMethod { get; set; }
        public string SignatureMethod { get; set; }
        public List<XmlReference> XmlReferences { get; set; }
    }

    public class XmlReference
    {
        public string Uri { get; set; }
        public string DigestMethod { get; set; }
        public List<string> Transforms { get; set; }
    }
}
