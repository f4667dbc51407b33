// Stand-in for the EU.Europa.EC.Markt.Dss signing library: only the members GartevexDSS calls.
// CAdESService builds a CAdES-BES CMS SignedData (enveloping) with Portable.BouncyCastle; the
// signature value comes from MSCAPISignatureToken, which signs with the certificate's private key
// from the user's store.
using System;
using System.Collections.Generic;
using System.IO;
using System.Security.Cryptography;
using System.Security.Cryptography.X509Certificates;
using Org.BouncyCastle.Asn1;
using Org.BouncyCastle.Asn1.Cms;
using Org.BouncyCastle.Asn1.Ess;
using Org.BouncyCastle.Asn1.Nist;
using Org.BouncyCastle.Asn1.Pkcs;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Security;
using CmsAttribute = Org.BouncyCastle.Asn1.Cms.Attribute;
using SignerInfo = Org.BouncyCastle.Asn1.Cms.SignerInfo;
using Time = Org.BouncyCastle.Asn1.Cms.Time;
using IssuerAndSerialNumber = Org.BouncyCastle.Asn1.Cms.IssuerAndSerialNumber;
using ContentInfo = Org.BouncyCastle.Asn1.Cms.ContentInfo;
using SignedData = Org.BouncyCastle.Asn1.Cms.SignedData;
using BcCertificate = Org.BouncyCastle.X509.X509Certificate;

namespace EU.Europa.EC.Markt.Dss
{
    /// <summary>
    /// Each enum here has a single value, unlike DSS, whose algorithm, format and packaging enums
    /// offer several.
    /// </summary>
    public enum SignatureAlgorithm { RSA }
    public enum DigestAlgorithm { SHA256 }
}

namespace EU.Europa.EC.Markt.Dss.Signature
{
    public enum SignatureFormat { CAdES_BES }
    public enum SignaturePackaging { ENVELOPING }

    public class SignatureParameters
    {
        public Dss.SignatureAlgorithm SignatureAlgorithm { get; set; }
        public SignatureFormat SignatureFormat { get; set; }
        public Dss.DigestAlgorithm DigestAlgorithm { get; set; }
        public SignaturePackaging SignaturePackaging { get; set; }
        public BcCertificate SigningCertificate { get; set; }
        public DateTime SigningDate { get; set; }
    }

    public interface Document
    {
        Stream OpenStream();
    }

    public class FileDocument : Document
    {
        private readonly string path;
        public FileDocument(string path) { this.path = path; }
        public Stream OpenStream() { return File.OpenRead(path); }
    }

    public class InMemoryDocument : Document
    {
        private readonly byte[] bytes;
        public InMemoryDocument(byte[] bytes) { this.bytes = bytes; }
        public Stream OpenStream() { return new MemoryStream(bytes, false); }
    }
}

namespace EU.Europa.EC.Markt.Dss.Signature.Token
{
    public class MSCAPISignatureToken
    {
        public X509Certificate2 Cert { get; set; }

        public IList<RSA> GetKeys()
        {
            var key = Cert.PrivateKey as RSA;
            if (key == null)
                throw new CryptographicException("Nessuna chiave privata RSA per il certificato " + Cert.Subject);
            return new List<RSA> { key };
        }

        /// <summary>
        /// The digest argument is ignored: this stub always hashes with SHA-256 and PKCS#1 v1.5
        /// padding, whereas DSS signs with the digest algorithm it is given.
        /// </summary>
        public byte[] Sign(Stream toBeSigned, Dss.DigestAlgorithm digest, RSA key)
        {
            var data = new MemoryStream();
            toBeSigned.CopyTo(data);
            return key.SignData(data.ToArray(), HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1);
        }
    }
}

namespace EU.Europa.EC.Markt.Dss.Signature.Cades
{
    public class CAdESService
    {
        private static readonly AlgorithmIdentifier Sha256 = new AlgorithmIdentifier(NistObjectIdentifiers.IdSha256, DerNull.Instance);

        /// <summary>The DER SET of signed attributes: this is what the token signs.</summary>
        public Stream ToBeSigned(Document document, SignatureParameters parameters)
        {
            return new MemoryStream(SignedAttributes(Content(document), parameters).GetDerEncoded());
        }

        public Document SignDocument(Document document, SignatureParameters parameters, byte[] signatureValue)
        {
            byte[] content = Content(document);
            return Envelope(content, new List<SignerInfo> { Signer(content, parameters, signatureValue) },
                new List<Asn1Encodable> { parameters.SigningCertificate.CertificateStructure });
        }

        /// <summary>Adds one more signer to a document that is already a CMS envelope.</summary>
        public Document AddASignatureToDocument(Document document, SignatureParameters parameters, byte[] signatureValue)
        {
            SignedData old = SignedData.GetInstance(ContentInfo.GetInstance(Asn1Object.FromByteArray(Content(document))).Content);
            byte[] content = ((Asn1OctetString)old.EncapContentInfo.Content).GetOctets();
            var signers = new List<SignerInfo>();
            foreach (Asn1Encodable s in old.SignerInfos) signers.Add(SignerInfo.GetInstance(s));
            signers.Add(Signer(content, parameters, signatureValue));
            var certs = new List<Asn1Encodable>();
            foreach (Asn1Encodable c in old.Certificates) certs.Add(c);
            certs.Add(parameters.SigningCertificate.CertificateStructure);
            return Envelope(content, signers, certs);
        }

        private static byte[] Content(Document document)
        {
            using (Stream s = document.OpenStream())
            {
                var m = new MemoryStream();
                s.CopyTo(m);
                return m.ToArray();
            }
        }

        private static Asn1Set SignedAttributes(byte[] content, SignatureParameters p)
        {
            byte[] certHash = DigestUtilities.CalculateDigest("SHA-256", p.SigningCertificate.GetEncoded());
            var signingCert = new SigningCertificateV2(new[] { new EssCertIDv2(certHash) });
            return new DerSet(
                new CmsAttribute(CmsAttributes.ContentType, new DerSet(CmsObjectIdentifiers.Data)),
                new CmsAttribute(CmsAttributes.SigningTime, new DerSet(new Time(p.SigningDate))),
                new CmsAttribute(CmsAttributes.MessageDigest, new DerSet(new DerOctetString(DigestUtilities.CalculateDigest("SHA-256", content)))),
                new CmsAttribute(PkcsObjectIdentifiers.IdAASigningCertificateV2, new DerSet(signingCert)));
        }

        /// <summary>
        /// The digest, format and packaging in SignatureParameters are not read here or in
        /// Envelope, so this stub always writes an enveloping SHA-256 RSA CAdES-BES signature,
        /// unlike DSS, which builds the signature the parameters ask for.
        /// </summary>
        private static SignerInfo Signer(byte[] content, SignatureParameters p, byte[] signatureValue)
        {
            var sid = new SignerIdentifier(new IssuerAndSerialNumber(p.SigningCertificate.IssuerDN, p.SigningCertificate.SerialNumber));
            return new SignerInfo(sid, Sha256, SignedAttributes(content, p),
                new AlgorithmIdentifier(PkcsObjectIdentifiers.RsaEncryption, DerNull.Instance), new DerOctetString(signatureValue), null);
        }

        private static InMemoryDocument Envelope(byte[] content, List<SignerInfo> signers, List<Asn1Encodable> certs)
        {
            var signed = new SignedData(new DerSet(Sha256), new ContentInfo(CmsObjectIdentifiers.Data, new BerOctetString(content)),
                new DerSet(certs.ToArray()), null, new DerSet(signers.ToArray()));
            return new InMemoryDocument(new ContentInfo(CmsObjectIdentifiers.SignedData, signed).GetDerEncoded());
        }
    }
}
