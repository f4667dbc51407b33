// Stand-in for the remote signing web service that DorviRio's proxy
// (WebServiceArubaSign.ArubaSignServiceService) calls: SOAP 1.1 over HTTP on 127.0.0.1 (port from
// App.config or the first argument, default 8092), answering opensession, closesession and
// pkcs7signV2. It checks user, password and OTP (or an open session) against App.config and signs
// the bytes it receives as a PKCS#7 SignedData with a stand-in RSA certificate it makes at start.
using System;
using System.Collections.Generic;
using System.Configuration;
using System.IO;
using System.Net;
using System.Text;
using System.Xml;
using Org.BouncyCastle.Asn1.X509;
using Org.BouncyCastle.Cms;
using Org.BouncyCastle.Crypto;
using Org.BouncyCastle.Crypto.Generators;
using Org.BouncyCastle.Crypto.Operators;
using Org.BouncyCastle.Math;
using Org.BouncyCastle.Security;
using Org.BouncyCastle.X509;
using Org.BouncyCastle.X509.Store;

namespace ArubaSign
{
    public static class Program
    {
        const string Ns = "http://arubasignservice.arubapec.it/";
        static readonly Dictionary<string, string> Sessions = new Dictionary<string, string>();
        static AsymmetricCipherKeyPair key;
        static X509Certificate cert;

        public static void Main(string[] args)
        {
            string port = args.Length > 0 ? args[0] : (ConfigurationManager.AppSettings["Port"] ?? "8092");
            MakeCertificate();
            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + port + "/");
            listener.Start();
            Console.WriteLine("ArubaSign stand-in on http://127.0.0.1:" + port + "/ArubaSignService/ArubaSignService");
            while (true)
            {
                HttpListenerContext ctx = listener.GetContext();
                try { Answer(ctx); }
                catch (Exception ex) { Console.WriteLine(ex); ctx.Response.StatusCode = 500; ctx.Response.Close(); }
            }
        }

        /// <summary>
        /// Unlike the real service, which signs with the certificate issued to the account's own
        /// user, this stub signs every request, whatever the user, with one self-signed 2048-bit
        /// key and certificate. It makes a new pair at each start, so a restart changes the signer,
        /// and no signature chains to a trusted root.
        /// </summary>
        static void MakeCertificate()
        {
            var gen = new RsaKeyPairGenerator();
            gen.Init(new KeyGenerationParameters(new SecureRandom(), 2048));
            key = gen.GenerateKeyPair();
            var name = new X509Name("CN=Firma Remota Stand-in,O=ArubaSign stand-in,C=IT");
            var cg = new X509V3CertificateGenerator();
            cg.SetSerialNumber(BigInteger.ValueOf(DateTime.UtcNow.Ticks));
            cg.SetIssuerDN(name);
            cg.SetSubjectDN(name);
            cg.SetNotBefore(DateTime.UtcNow.AddDays(-1));
            cg.SetNotAfter(DateTime.UtcNow.AddYears(1));
            cg.SetPublicKey(key.Public);
            cert = cg.Generate(new Asn1SignatureFactory("SHA256WITHRSA", key.Private));
        }

        static void Answer(HttpListenerContext ctx)
        {
            var doc = new XmlDocument();
            doc.Load(ctx.Request.InputStream);
            XmlElement op = (XmlElement)doc.GetElementsByTagName("Body", "http://schemas.xmlsoap.org/soap/envelope/")[0].FirstChild;
            while (op != null && op.NodeType != XmlNodeType.Element) op = (XmlElement)op.NextSibling;
            string reply;
            switch (op == null ? "" : op.LocalName)
            {
                case "opensession": reply = Text(OpenSession(Child(op, "Identity"))); break;
                case "closesession": reply = Text(CloseSession(Child(op, "Identity"), Value(op, "sessionid"))); break;
                case "pkcs7signV2": reply = Sign(Child(op, "SignRequestV2")); break;
                default: reply = null; break;
            }
            string body = reply == null
                ? "<soap:Fault><faultcode>soap:Client</faultcode><faultstring>Operazione non gestita</faultstring></soap:Fault>"
                : "<ns2:" + op.LocalName + "Response xmlns:ns2=\"" + Ns + "\"><return>" + reply + "</return></ns2:" + op.LocalName + "Response>";
            byte[] bytes = Encoding.UTF8.GetBytes("<?xml version=\"1.0\" encoding=\"utf-8\"?><soap:Envelope xmlns:soap=\"http://schemas.xmlsoap.org/soap/envelope/\"><soap:Body>" + body + "</soap:Body></soap:Envelope>");
            ctx.Response.StatusCode = reply == null ? 500 : 200;
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        static XmlElement Child(XmlElement parent, string name)
        {
            foreach (XmlNode n in parent.ChildNodes)
                if (n is XmlElement && n.LocalName == name) return (XmlElement)n;
            return null;
        }

        static string Value(XmlElement parent, string name)
        {
            XmlElement e = parent == null ? null : Child(parent, name);
            return e == null ? "" : e.InnerText;
        }

        static string Text(string s) { return System.Security.SecurityElement.Escape(s); }

        /// <summary>"" when user and password are right, else the error code.</summary>
        static string CheckUser(XmlElement identity)
        {
            return Value(identity, "user") == ConfigurationManager.AppSettings["User"]
                && Value(identity, "userPWD") == ConfigurationManager.AppSettings["Password"] ? "" : "0003";
        }

        static string OpenSession(XmlElement identity)
        {
            string err = CheckUser(identity);
            if (err == "" && Value(identity, "otpPwd") != ConfigurationManager.AppSettings["Otp"]) err = "0004";
            if (err != "") return "KO-" + err;
            string id = Guid.NewGuid().ToString("N");
            lock (Sessions) Sessions[id] = Value(identity, "user");
            return id;
        }

        static string CloseSession(XmlElement identity, string id)
        {
            string err = CheckUser(identity);
            if (err != "") return "KO-" + err;
            lock (Sessions) return Sessions.Remove(id) ? "OK" : "KO-0001 sessione non trovata";
        }

        static string Sign(XmlElement request)
        {
            XmlElement identity = Child(request, "identity");
            string session = Value(request, "session_id");
            string code = CheckUser(identity), description = "Credenziali non valide";
            if (code == "" && session != "")
            {
                bool open;
                lock (Sessions) open = Sessions.TryGetValue(session, out string user) && user == Value(identity, "user");
                if (!open) { code = "0001"; description = "Sessione " + session + " non valida"; }
            }
            else if (code == "" && Value(identity, "otpPwd") != ConfigurationManager.AppSettings["Otp"])
            {
                code = "0004"; description = "OTP non valido";
            }
            if (code != "")
                return "<description>" + Text(description) + "</description><return_code>" + code + "</return_code><status>KO</status>";
            // This stub ignores the request's transport field and always reads the document from
            // binaryinput as base64. The real service also accepts other transport types, such as
            // a file name. If binaryinput is missing or not valid base64, the conversion throws,
            // and Main answers with a bare 500 instead of a KO status.
            byte[] input = Convert.FromBase64String(Value(request, "binaryinput"));
            var gen = new CmsSignedDataGenerator();
            gen.AddSigner(key.Private, cert, CmsSignedGenerator.DigestSha256);
            gen.AddCertificates(X509StoreFactory.Create("Certificate/Collection", new X509CollectionStoreParameters(new[] { cert })));
            byte[] p7m = gen.Generate(new CmsProcessableByteArray(input), true).GetEncoded();
            return "<binaryoutput>" + Convert.ToBase64String(p7m) + "</binaryoutput><description>Firma eseguita</description><return_code>0000</return_code><status>OK</status>";
        }
    }
}
