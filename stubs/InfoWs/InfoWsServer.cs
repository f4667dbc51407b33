// Stand-in for the motor registry's INFOWS SOAP services (vehicle owners, lessees, driving licences) that
// UranoMCTC calls. SOAP 1.1 over HTTP: it checks the WS-Security UsernameToken against its own users and
// answers from the records of Archivio.xml, by plate or by person. Elements are matched by local name,
// because Mono writes the unwrapped request body without its namespace.
using System;
using System.Linq;
using System.Net;
using System.Text;
using System.Threading;
using System.Xml.Linq;

namespace InfoWs
{
    public class InfoWsServer
    {
        static readonly XNamespace Soap = "http://schemas.xmlsoap.org/soap/envelope/";
        static readonly XNamespace Ns = "http://www.dtt.it/xsd/INFOWS";

        readonly HttpListener listener = new HttpListener();
        readonly XElement archivio;

        public InfoWsServer(string prefix, string archivioPath)
        {
            archivio = XDocument.Load(archivioPath).Root;
            listener.Prefixes.Add(prefix);
        }

        public void Start()
        {
            listener.Start();
            new Thread(() =>
            {
                while (listener.IsListening)
                {
                    HttpListenerContext ctx;
                    try { ctx = listener.GetContext(); } catch { return; }
                    ThreadPool.QueueUserWorkItem(_ => Handle(ctx));
                }
            }) { IsBackground = true }.Start();
        }

        public void Stop() => listener.Close();

        void Handle(HttpListenerContext ctx)
        {
            int status = 200;
            XElement body;
            try
            {
                var envelope = XDocument.Load(ctx.Request.InputStream).Root;
                var request = Local(envelope, "Body").Elements().First();
                string op = request.Name.LocalName.EndsWith("Request") ? request.Name.LocalName.Substring(0, request.Name.LocalName.Length - 7) : request.Name.LocalName;
                string user = Text(envelope, "Username"), password = Text(envelope, "Password");
                Console.WriteLine($"{DateTime.Now:HH:mm:ss} {op} user={user} targa={Text(request, "numeroTarga")}");
                if (!archivio.Elements("utente").Any(u => (string)u.Attribute("username") == user && (string)u.Attribute("password") == password))
                {
                    status = 500;
                    body = new XElement(Soap + "Fault", new XElement("faultcode", "soap:Client"), new XElement("faultstring", "Autenticazione fallita"));
                }
                else
                {
                    body = new XElement(request.Name.Namespace + (op + "Response"), Answer(op, request));
                }
            }
            catch (Exception ex)
            {
                status = 500;
                body = new XElement(Soap + "Fault", new XElement("faultcode", "soap:Server"), new XElement("faultstring", ex.Message));
            }
            var reply = new XDocument(new XElement(Soap + "Envelope", new XAttribute(XNamespace.Xmlns + "soap", Soap), new XElement(Soap + "Body", body)));
            byte[] bytes = Encoding.UTF8.GetBytes(reply.ToString(SaveOptions.DisableFormatting));
            ctx.Response.StatusCode = status;
            ctx.Response.ContentType = "text/xml; charset=utf-8";
            ctx.Response.ContentLength64 = bytes.Length;
            ctx.Response.OutputStream.Write(bytes, 0, bytes.Length);
            ctx.Response.Close();
        }

        /// <summary>The content of the response element of one operation.</summary>
        object Answer(string op, XElement request)
        {
            if (op == "dettaglioPatente")
                return Patente(request);
            string targa = Text(request, "numeroTarga");
            string tipo = op.Contains("Autoveicolo") ? "AUTOVEICOLO" : op.Contains("Motoveicolo") ? "MOTOVEICOLO"
                : op.Contains("Ciclomotore") ? "CICLOMOTORE" : op.Contains("Rimorchio") ? "RIMORCHIO"
                : op.Contains("MacchinaAgricola") ? "MACCH.AGRICOLA" : op.Contains("MacchinaOperatrice") ? "MACCH.OPERATRICE" : null;
            var veicolo = archivio.Elements("veicolo").FirstOrDefault(v => (string)v.Attribute("targa") == targa && (string)v.Attribute("tipo") == tipo);
            if (veicolo == null)
                return Errore("VEI01", $"Veicolo {tipo} con targa {targa} non presente in archivio");
            string modello = (string)veicolo.Attribute("modello");
            var proprietario = Trova((string)veicolo.Attribute("proprietario"));

            if (op.EndsWith("Locato") || op.EndsWith("Locata"))
            {
                var locatario = Trova((string)veicolo.Attribute("locatario"));
                if (locatario == null)
                    return Errore("LOC01", $"Nessun locatario per la targa {targa}");
                if (op == "dettaglioCiclomotoreLocato")
                    return E("dettaglioCiclomotoreLocatoOutput", E("datiCiclomotoreLocato", E("datiProprietario", SoggettoLocato(locatario))));
                if (op == "dettaglioMacchinaOperatriceLocata")
                    return E("dettaglioMacchinaOperatriceLocataOutput", E("datiProprietario", SoggettoLocato(locatario)));
                return new object[] { E("DatiTecniciVeicolo"), E("DatiAmministrativiVeicolo"), E("datiAssicurazione"),
                    E("datiProprietario", SoggettoLocato(proprietario)),
                    E("datiLocatario", E("locatario", E("datiLocatario", SoggettoLocato(locatario)))) };
            }

            var datiProprietario = E("datiProprietario", Soggetto(proprietario));
            if (op == "dettaglioMacchinaOperatrice")
                return E("dettaglioMacchinaOperatriceOutput", E("macchinaOperatrice", E("tipoVeicolo", modello)), datiProprietario);
            string nome = op.Replace("dettaglio", "").Replace("Comproprietari", "");
            object dati = op == "dettaglioCiclomotoreComproprietari"
                ? new object[] { E("datiCiclomotore", E("numeroTarga", targa)), E("datiAggiuntiviCiclomotore", E("modello", modello)), datiProprietario }
                : new object[] { E("datiVeicolo", E("modelloVeicolo", modello)), datiProprietario };
            string uscita = nome == "Autoveicolo" ? "Veicolo" : nome;
            return E($"dettaglio{uscita}ComproprietariOutput", E($"dati{uscita}Comproprietari", dati),
                Text(request, "pdf") == "true" ? E("pdf", Convert.ToBase64String(Pdf.Visura(targa, tipo, modello))) : null);
        }

        /// <summary>Licence look-up by tax code, by licence number or by name, birth date and birth place.</summary>
        object Patente(XElement request)
        {
            var ambito = Local(request, "ambitoPatenteBase").Elements().First();
            var patenti = archivio.Elements("persona").Elements("patente");
            XElement patente;
            switch (ambito.Name.LocalName)
            {
                case "codiceFiscale":
                    patente = patenti.FirstOrDefault(p => (string)p.Attribute("codiceFiscale") == ambito.Value && ambito.Value != "");
                    break;
                case "patente":
                    patente = patenti.FirstOrDefault(p => (string)p.Attribute("numero") == Text(ambito, "numeroPatente"));
                    break;
                default:
                    string nascita = Text(ambito, "dataNascita");
                    patente = patenti.FirstOrDefault(p =>
                    {
                        var pe = p.Parent;
                        return (string)pe.Attribute("cognome") == Text(ambito, "cognome") && (string)pe.Attribute("nome") == Text(ambito, "nome")
                            && nascita != null && nascita.StartsWith((string)pe.Attribute("dataNascita") ?? "-")
                            && (Text(ambito, "codiceStatoEstero") == null
                                ? (string)pe.Attribute("comuneNascita") == Text(ambito, "descrizioneComune") && (string)pe.Attribute("provinciaNascita") == Text(ambito, "siglaProvincia")
                                : (string)pe.Attribute("statoNascita") == Text(ambito, "codiceStatoEstero"));
                    });
                    break;
            }
            if (patente == null)
                return Errore("PAT01", "Nessuna patente trovata");
            var persona = patente.Parent;
            var categorie = ((string)patente.Attribute("categorie")).Split(' ');
            return E("dettaglioPatenteOutput",
                Anagrafica(persona),
                E("residenza", Residenza(persona)),
                E("datiPatente",
                    E("patenteAttuale", E("numeroPatente", (string)patente.Attribute("numero"))),
                    E("dataEmissione", (string)patente.Attribute("rilascio")),
                    E("dataScadenza", (string)patente.Attribute("scadenza")),
                    E("listaAbilitazioniPatenteAttuale", categorie.Select(c => E("abilitazionePatente", E("codiceAbilitazione", c))))),
                patente.Attribute("precedente") == null ? null
                    : E("cronologiaPatenti", E("patentePrecedente",
                        E("numeroPatentePrecedente", E("numeroPatente", (string)patente.Attribute("precedente"))),
                        E("dataEmissione", (string)patente.Attribute("rilascioPrecedente")))));
        }

        XElement Trova(string id) => archivio.Elements().FirstOrDefault(x => id != null && (string)x.Attribute("id") == id);

        /// <summary>An owner as the owner services give it: natural person with a residence element, or company.</summary>
        static XElement Soggetto(XElement s) => s.Name == "societa" ? Societa(s)
            : E("personaFisica", Anagrafica(s), E("residenza", Residenza(s)));

        /// <summary>A person as the lessee services give it: the residence fields stand beside the personal data.</summary>
        static XElement SoggettoLocato(XElement s) => s.Name == "societa" ? Societa(s)
            : E("personaFisica", Anagrafica(s), Residenza(s));

        static XElement Societa(XElement s) => E("personaGiuridica",
            E("denominazionePersonaGiuridica", (string)s.Attribute("denominazione")),
            E("codiceFiscalePartitaIVA", (string)s.Attribute("codiceFiscale")),
            E("sedeItaliana", E("siglaProvincia", (string)s.Attribute("provincia")), E("descrizioneComune", (string)s.Attribute("comune"))),
            E("indirizzo", (string)s.Attribute("indirizzo")));

        static XElement Anagrafica(XElement p) => E("anagrafica",
            E("nome", (string)p.Attribute("nome")),
            E("cognome", (string)p.Attribute("cognome")),
            p.Attribute("dataNascita") != null ? E("dataNascita", (string)p.Attribute("dataNascita")) : E("annoNascita", (string)p.Attribute("annoNascita")),
            E("codiceFiscale", (string)p.Attribute("codiceFiscale")),
            E("luogoNascita", p.Attribute("statoNascita") != null
                ? E("luogoEstero", E("localitaEstera", (string)p.Attribute("localitaNascita")), E("codiceInternazionaleEstero", (string)p.Attribute("statoNascita")))
                : E("luogoItaliano", E("siglaProvincia", (string)p.Attribute("provinciaNascita")), E("descrizioneComune", (string)p.Attribute("comuneNascita")))));

        /// <summary>Residence: province then town for Italy, or the place abroad; then the address.</summary>
        static object[] Residenza(XElement p) => new object[]
        {
            p.Attribute("statoResidenza") != null
                ? (object)E("datiResidenzaEstera", E("localitaEstera", (string)p.Attribute("localitaResidenza")), E("codiceInternazionaleEstero", (string)p.Attribute("statoResidenza")))
                : new[] { E("provinciaResidenza", (string)p.Attribute("provinciaResidenza")), E("comuneResidenza", (string)p.Attribute("comuneResidenza")) },
            E("indirizzoResidenza", (string)p.Attribute("indirizzo"))
        };

        static XElement Errore(string codice, string descrizione) =>
            E("errore", E("codiceErrore", codice), E("descrizioneErrore", descrizione));

        static XElement E(string name, params object[] content) => new XElement(Ns + name, content);

        static XElement Local(XElement root, string name) =>
            root.DescendantsAndSelf().FirstOrDefault(x => x.Name.LocalName == name);

        static string Text(XElement root, string name) => Local(root, name)?.Value;
    }
}
