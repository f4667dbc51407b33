// Stand-in for the DigitalSign program's automation object, ProgId "CCypher.Digest", which
// DorviRio (GartevexDigitalSign) and PeldeRel reach with CreateObject. The smart card is a folder
// (CCYPHER_DIGEST_CARD, else ~/.config/CCypherDigest/card) holding card.cer, the certificate read
// without a PIN, and card.pfx, its key, whose password is the card PIN. The program counts as installed and active when that card is there. Signing writes a
// CAdES-BES .p7m (SHA-256) with Portable.BouncyCastle.
using System;
using System.IO;
using System.Runtime.InteropServices;
using Org.BouncyCastle.Cms;
using Org.BouncyCastle.Pkcs;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.X509;
using Org.BouncyCastle.X509.Store;

namespace CCypherDigest
{
    [ProgId("CCypher.Digest"), ComVisible(true)]
    public class Digest
    {
        /// <summary>The name, serial (hex) and provider of the last certificate read.</summary>
        public string CertName = "", CertSerialNumber = "", CspName = "CCypher.Digest";
        public string LastError = "";

        public static string CardFolder
        {
            get
            {
                string env = Environment.GetEnvironmentVariable("CCYPHER_DIGEST_CARD");
                return string.IsNullOrEmpty(env)
                    ? Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "CCypherDigest", "card")
                    : env;
            }
        }

        private static string CardFile { get { return Path.Combine(CardFolder, "card.pfx"); } }

        public bool IsActivated() { return File.Exists(CardFile); }

        /// <summary>Reads the card's certificate (no PIN needed): 0 when read, -2 without a card.</summary>
        public int ReadCertificate()
        {
            string cer = Path.Combine(CardFolder, "card.cer");
            if (!IsActivated() || !File.Exists(cer)) { LastError = "Dispositivo di firma non inserito"; return -2; }
            X509Certificate cert = new X509CertificateParser().ReadCertificate(File.ReadAllBytes(cer));
            CertName = CommonName(cert);
            CertSerialNumber = cert.SerialNumber.ToString(16).ToUpperInvariant();
            return 0;
        }

        /// <summary>Signs inFile into outFile as CAdES-BES; serial, when given, must be the card's.</summary>
        public int SignFile(string inFile, string outFile, string pin, string serial)
        {
            Pkcs12Store store; string alias;
            int rc = Open(pin, out store, out alias);
            if (rc != 0) return rc;
            X509Certificate cert = store.GetCertificate(alias).Certificate;
            if (!string.IsNullOrEmpty(serial) && !string.Equals(serial.TrimStart('0'), cert.SerialNumber.ToString(16).TrimStart('0'), StringComparison.OrdinalIgnoreCase))
            {
                LastError = "Certificato " + serial + " non presente sul dispositivo di firma";
                return -3;
            }
            var gen = new CmsSignedDataGenerator();
            gen.AddSigner(store.GetKey(alias).Key, cert, CmsSignedGenerator.DigestSha256);
            gen.AddCertificates(X509StoreFactory.Create("Certificate/Collection", new X509CollectionStoreParameters(new[] { cert })));
            CmsSignedData signed = gen.Generate(new CmsProcessableByteArray(File.ReadAllBytes(inFile)), true);
            File.WriteAllBytes(outFile, signed.GetEncoded());
            return 0;
        }

        private int Open(string pin, out Pkcs12Store store, out string alias)
        {
            store = null; alias = null;
            if (!IsActivated()) { LastError = "Dispositivo di firma non inserito"; return -2; }
            try
            {
                using (FileStream f = File.OpenRead(CardFile))
                    store = new Pkcs12Store(f, (pin ?? "").ToCharArray());
            }
            catch (IOException)
            {
                LastError = "Password non valida per il dispositivo di firma inserito";
                return -1;
            }
            foreach (string a in store.Aliases)
                if (store.IsKeyEntry(a)) { alias = a; return 0; }
            LastError = "Nessun certificato di firma sul dispositivo";
            return -2;
        }

        private static string CommonName(X509Certificate cert)
        {
            var cn = cert.SubjectDN.GetValueList(Org.BouncyCastle.Asn1.X509.X509Name.CN);
            return cn.Count > 0 ? (string)cn[0] : cert.SubjectDN.ToString();
        }
    }
}
