/*
 * Assembles a detached CMS SignedData for a PDF signature from a certificate chain, a digest and a
 * signature made elsewhere, using BouncyCastle ASN.1 types. GetEncodedPKCS7 rebuilds the same
 * attribute set through GetAuthenticatedAttributeSet, so the embedded attributes match the signed
 * ones when secondDigest is the same.
 */
using Org.BouncyCastle.Asn1;
using Org.BouncyCastle.Asn1.Cms;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.X509;
using CmsAttribute = Org.BouncyCastle.Asn1.Cms.Attribute;

namespace BridaZo.Chrome.Host
{
    // Detached CMS SignedData for a PDF signature: the caller signs the DER of GetAuthenticatedAttributeSet
    // and hands the signature back to GetEncodedPKCS7.
    public class PdfPKCS7
    {
        private readonly X509Certificate[] certChain;
        private readonly AlgorithmIdentifier digestAlgorithm;

        public PdfPKCS7(X509Certificate[] certChain, string hashAlgorithm)
        {
            this.certChain = certChain;
            // The hash name maps to its OID ("SHA-256" gives 2.16.840.1.101.3.4.2.1), with
            // explicit NULL parameters.
            digestAlgorithm = new AlgorithmIdentifier(DigestUtilities.GetObjectIdentifier(hashAlgorithm), DerNull.Instance);
        }

        public Asn1Set GetAuthenticatedAttributeSet(byte[] secondDigest)
        {
            // DerSet sorts its elements by encoding, so the signed bytes do not depend on the
            // order these attributes are listed.
            return new DerSet(
                new CmsAttribute(CmsAttributes.ContentType, new DerSet(CmsObjectIdentifiers.Data)),
                new CmsAttribute(CmsAttributes.MessageDigest, new DerSet(new DerOctetString(secondDigest))));
        }

        public byte[] GetEncodedPKCS7(byte[] signature, byte[] secondDigest, string digestEncryptionAlgorithm)
        {
            // certChain[0] must be the signer; it is named by issuer and serial number, and the
            // whole chain goes into the certificates set.
            X509Certificate signCert = certChain[0];
            Asn1EncodableVector certs = new Asn1EncodableVector();
            foreach (X509Certificate cert in certChain)
                certs.Add(cert.CertificateStructure);

            SignerInfo signerInfo = new SignerInfo(
                new SignerIdentifier(new IssuerAndSerialNumber(signCert.IssuerDN, signCert.SerialNumber)),
                digestAlgorithm,
                GetAuthenticatedAttributeSet(secondDigest),
                new AlgorithmIdentifier(new DerObjectIdentifier(digestEncryptionAlgorithm), DerNull.Instance),
                new DerOctetString(signature),
                (Asn1Set)null);

            // The ContentInfo has no content, which makes the signature detached; no CRLs are
            // included.
            SignedData signedData = new SignedData(
                new DerSet(digestAlgorithm),
                new ContentInfo(CmsObjectIdentifiers.Data, null),
                new DerSet(certs),
                null,
                new DerSet(signerInfo));

            return new ContentInfo(CmsObjectIdentifiers.SignedData, signedData).GetEncoded(Asn1Encodable.Der);
        }
    }
}
