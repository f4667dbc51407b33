/*
 * Looks up one driving licence number on a SOAP licence-detail service and copies the holder's
 * personal data, birth place, residence and licence details into this object's string properties.
 * If the service answers with an error element, it stores that error's code and description
 * instead. The constructor does all the work in one pass. It blanks every string property, sets
 * TLS 1.2, and adds a credentials header inside an operation context scope. It then sends the
 * request and walks the response items by position and by runtime type name, found through
 * NomeNodo. Failures are logged with Serilog and rethrown, so a failed lookup leaves the caller
 * with no object. DammiCodiceStatoMctc is a separate name-to-code table lookup.
 */
using System;
using UranoMCTC.dettaglioPatenteBaseCoClient;
using System.ServiceModel;
using System.Linq;
using System.Net;
using Serilog;

namespace UranoMCTC.Models
{
    /// <summary>
    /// Every property is a string, so dates and numbers from the response are stored as formatted
    /// text. Any property that no branch assigns keeps the "" set at the start of the constructor.
    /// </summary>
    public class DatiAnagraficaDaPatente : BaseModel
    {
        public string Cognome { get; set; }
        public string Nome { get; set; }
        /// <summary>
        /// Holds "dd/MM/yyyy", or "01/01/yyyy" when the service gives only a year of birth.
        /// </summary>
        public string DataNascita { get; set; }
        public string CodiceFiscale { get; set; }
        public string ComuneNascita { get; set; }
        public string ProvinciaNascita { get; set; }
        /// <summary>
        /// Set to "0" whenever the surname is present, whatever kind of birth place was returned.
        /// </summary>
        public string IDComuneNascita { get; set; }
        public string StatoNascita { get; set; }
        public string CAPNascita { get; set; }
        public string CodiceCatastaleNascita { get; set; }
        public string LocalitaEsteraNascita { get; set; }
        public string CodISTATNascita { get; set; }
        public string ComuneResidenza { get; set; }
        public string ProvinciaResidenza { get; set; }
        /// <summary>
        /// Set to "0" whenever a residence address is present, whatever kind of residence was
        /// returned.
        /// </summary>
        public string IDComuneResidennza { get; set; }
        public string StatoResidenza { get; set; }
        public string CapResidenza { get; set; }
        public string CodiceCatastaleResidenza { get; set; }
        public string LocalitaEsteraResidenza { get; set; }
        public string IndirizzoResidenza { get; set; }
        /// <summary>
        /// The greatest codiceAbilitazione of the current licence in descending string order, for
        /// example "C" out of "A", "B" and "C".
        /// </summary>
        public string PatenteCategoria { get; set; }
        /// <summary>
        /// The first two characters of the current licence number, which PatenteNumero and
        /// PatenteLettera then exclude.
        /// </summary>
        public string ProvRilascioPatente { get; set; }
        public string PatenteNumero { get; set; }
        /// <summary>
        /// The last character of the current licence number. For "AB1234567C" this holds "C",
        /// PatenteNumero holds "1234567" and ProvRilascioPatente holds "AB".
        /// </summary>
        public string PatenteLettera { get; set; }
        public string PatenteDataRilascio { get; set; }
        public string PatenteDataScadenza { get; set; }
        /// <summary>
        /// The number of the earliest-issued previous licence, read only when the response carries
        /// a fourth item.
        /// </summary>
        public string VecchiaPatente { get; set; }
        /// <summary>
        /// Holds "" after a successful lookup, and the first returned error code when the service
        /// answers with an error element.
        /// </summary>
        public string CodiceErrore { get; set; }
        public string DescrizioneErrore { get; set; }

        /// <summary>
        /// Service-reported errors do not throw: they only fill CodiceErrore and DescrizioneErrore,
        /// so callers must check CodiceErrore. Transport failures, casts and parsing failures throw
        /// after being logged. Username and Password are sent only through the SecurityHeader, not
        /// in the request body.
        /// </summary>
        public DatiAnagraficaDaPatente(string numeroPatente, string Username, string Password)
        {
            // Uses reflection over the public properties so that every string field starts as ""
            // rather than null. Callers can then compare any field to "" even when the response
            // left it unset.
            foreach (var prop in this.GetType().GetProperties())
                if (prop.PropertyType == typeof(string))
                    prop.SetValue(this, "");

            try
            {
                // This assignment replaces the process-wide ServicePointManager protocol setting,
                // so it affects every later connection in the application domain, not just this
                // client.
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
                // The client is created outside the inner try, so the finally block always has an
                // instance to call Chiudi on. If construction itself throws, the outer catch still
                // logs it.
                var client = new dettaglioPatenteBaseClient();
                try {
                    // The scope makes OperationContext.Current refer to this client's channel, so
                    // the header added below is attached to calls made inside the using block. The
                    // dettaglioPatente call must therefore stay within it.
                    using (new OperationContextScope(client.InnerChannel))
                    {
                        // The header built from the caller's credentials goes on the outgoing
                        // message headers of the call that follows.
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        // The licence number is wrapped in PatenteItalianaType and set as the
                        // choice Item of the scope element. The login element is sent as an empty
                        // instance and both pdf flags are false.
                        PatenteItalianaType pat = new PatenteItalianaType() { numeroPatente = numeroPatente };
                        AmbitoPatenteInputType inpar = new AmbitoPatenteInputType();
                        inpar.Item = pat;
                        DettaglioPatenteRequestType input = new DettaglioPatenteRequestType();
                        input.ambitoPatenteBase = inpar;
                        input.login = new LoginType();
                        input.pdf = false;
                        input.pdfAnteprimaPatente = false;
                        // A synchronous call. SOAP faults and communication exceptions propagate
                        // to the outer catch after the finally block runs.
                        DettaglioPatenteResponseType risposta = client.dettaglioPatente(input);

                        // The generated types do not override ToString here, so it yields the full
                        // type name, which NomeNodo cuts to its last segment. For example,
                        // "UranoMCTC.dettaglioPatenteBaseCoClient.ErrorType" becomes "ErrorType".
                        // An empty Items array throws here.
                        if (this.NomeNodo(risposta.Items[0].ToString()) == "ErrorType")
                        {
                            // Only the first code and first description are kept, even if the
                            // error carries more. The error is logged at Information level, and
                            // the constructor returns normally.
                            ErrorType erore = (ErrorType)risposta.Items[0];
                            this.CodiceErrore = erore.codiceErrore[0];
                            this.DescrizioneErrore = erore.descrizioneErrore[0];
                            Log.Information(CodiceErrore + ": " + DescrizioneErrore);
                        }
                        else
                        {
                            // These are already "" from the reflection loop. The explicit reset
                            // keeps the success branch self-contained.
                            this.CodiceErrore = "";
                            this.DescrizioneErrore = "";

                            // The parsing below assumes a fixed layout of patente.Items: personal
                            // data at index 0, residence at 1, current licence at 2 and an
                            // optional licence history at 3. A different type at any index raises
                            // InvalidCastException, which the outer catch logs and rethrows.
                            DettaglioPatenteBaseOutputType patente = (DettaglioPatenteBaseOutputType)risposta.Items[0];
                            dettaglioPatenteBaseCoClient.AnagraficaType anagrafica = (dettaglioPatenteBaseCoClient.AnagraficaType)patente.Items[0];
                            // Personal and birth data are copied only when a non-empty surname is
                            // present. Otherwise all of them stay "".
                            if ((anagrafica.cognome != null) && (anagrafica.cognome != ""))
                            {
                                this.Cognome = anagrafica.cognome;
                                this.Nome = anagrafica.nome;
                                // anagrafica.Item holds either a full date or only a year. A
                                // four-character string is taken as a year, so "1975" becomes
                                // "01/01/1975".
                                if (anagrafica.Item.ToString().Length == 4)
                                {
                                    this.DataNascita = "01/01/" + anagrafica.Item.ToString();
                                }
                                else
                                {
                                    // A full date such as 14 March 1975 becomes "14/03/1975". In a
                                    // custom format string the "/" is the current culture's date
                                    // separator, so the output follows the thread culture.
                                    this.DataNascita = Convert.ToDateTime(anagrafica.Item).ToString("dd/MM/yyyy");
                                }
                                this.CodiceFiscale = anagrafica.codiceFiscale;

                                // The birth place is a choice between an Italian and a foreign
                                // type, told apart by type name. If it is neither, every
                                // birth-place field keeps "".
                                if (NomeNodo(anagrafica.luogoNascita.Item.ToString()) == "LuogoItalianoOutputType")
                                {
                                    // For an Italian birth place only the municipality description
                                    // and province abbreviation are taken. The foreign-place
                                    // fields are explicitly blanked.
                                    LuogoItalianoOutputType luogoNasc = (LuogoItalianoOutputType)anagrafica.luogoNascita.Item;
                                    this.ComuneNascita = luogoNasc.descrizioneComune;
                                    this.ProvinciaNascita = luogoNasc.siglaProvincia;
                                    this.StatoNascita = "";
                                    this.CAPNascita = "";
                                    this.CodiceCatastaleNascita = "";
                                    this.LocalitaEsteraNascita = "";
                                    this.CodISTATNascita = "";
                                }
                                else if (NomeNodo(anagrafica.luogoNascita.Item.ToString()) == "LuogoEsteroOutputType")
                                {
                                    // For a foreign birth place only the international country
                                    // code and the foreign locality are taken. The Italian fields
                                    // are explicitly blanked.
                                    LuogoEsteroOutputType luogoNasc = (LuogoEsteroOutputType)anagrafica.luogoNascita.Item;
                                    this.ComuneNascita = "";
                                    this.ProvinciaNascita = "";
                                    this.StatoNascita = luogoNasc.codiceInternazionaleEstero;
                                    this.CAPNascita = "";
                                    this.CodiceCatastaleNascita = "";
                                    this.LocalitaEsteraNascita = luogoNasc.localitaEstera;
                                    this.CodISTATNascita = "";
                                }
                                // This runs for both kinds of birth place, and also when neither
                                // branch matched.
                                this.IDComuneNascita = "0";
                            }

                            // Residence data is copied only when the residence address is
                            // non-empty.
                            DatiResidenzaType residenza = (DatiResidenzaType)patente.Items[1];
                            if ((residenza.indirizzoResidenza != null) && residenza.indirizzoResidenza != "")
                            {
                                DatiResidenzaType luogo = residenza;
                                // ItemsElementName names each entry of Items, so it is used to
                                // tell which kind of residence was returned. The Italian branch
                                // reads positions directly, taking Items[0] as the province and
                                // Items[1] as the municipality.
                                if (luogo.ItemsElementName.Contains(ItemsChoiceType.comuneResidenza))
                                {
                                    this.ComuneResidenza = luogo.Items[1].ToString();
                                    this.ProvinciaResidenza = luogo.Items[0].ToString();
                                    this.StatoResidenza = "";
                                    this.CapResidenza = "";
                                    this.CodiceCatastaleResidenza = "";
                                }
                                else if (luogo.ItemsElementName.Contains(ItemsChoiceType.datiResidenzaEstera))
                                {
                                    // For a foreign residence, Items[0] is cast to the foreign
                                    // place type. ComuneResidenza and ProvinciaResidenza stay "".
                                    LuogoEsteroOutputType res = (LuogoEsteroOutputType)luogo.Items[0];
                                    this.LocalitaEsteraResidenza = res.localitaEstera;
                                    this.StatoResidenza = res.codiceInternazionaleEstero;
                                }
                                // The address and the "0" identifier are set even when neither
                                // residence branch matched.
                                this.IDComuneResidennza = "0";
                                this.IndirizzoResidenza = residenza.indirizzoResidenza;
                            }

                            // Licence fields are filled only when the current licence number is
                            // non-empty.
                            dettaglioPatenteBaseCoClient.DatiPatenteOutputType patenteoutput = (dettaglioPatenteBaseCoClient.DatiPatenteOutputType)patente.Items[2];
                            if ((patenteoutput.patenteAttuale.numeroPatente != null) && (patenteoutput.patenteAttuale.numeroPatente != ""))
                            {
                                // The number is split as province, body and final letter:
                                // "AB1234567C" gives "AB", "1234567" and "C". A number shorter
                                // than three characters throws ArgumentOutOfRangeException on
                                // these Substring calls, which the outer catch logs and rethrows.
                                this.ProvRilascioPatente = patenteoutput.patenteAttuale.numeroPatente.Substring(0, 2);
                                string nPat = patenteoutput.patenteAttuale.numeroPatente.Substring(2);
                                this.PatenteNumero = nPat.Substring(0, nPat.Length - 1);
                                this.PatenteLettera = nPat.Substring(nPat.Length - 1);
                                // Both dates go through Convert.ToDateTime and are formatted the
                                // same way as the birth date.
                                this.PatenteDataRilascio = Convert.ToDateTime(patenteoutput.dataEmissione).ToString("dd/MM/yyyy");
                                this.PatenteDataScadenza = Convert.ToDateTime(patenteoutput.dataScadenza).ToString("dd/MM/yyyy");
                                // Sorting the permissions descending and taking the first one
                                // keeps the greatest code. An empty list makes FirstOrDefault
                                // return null, so the next line throws NullReferenceException.
                                RecordAbilitazioniPatente abilitazioni = patenteoutput.listaAbilitazioniPatenteAttuale.OrderByDescending(rec => rec.codiceAbilitazione).FirstOrDefault();
                                this.PatenteCategoria = abilitazioni.codiceAbilitazione;
                                // The history element is optional, so index 3 is read only when
                                // the response has more than three items.
                                if (patente.Items.Count() > 3)
                                {
                                    // Ascending by issue date, so the first record is the oldest
                                    // previous licence. FirstOrDefault yields null for an empty
                                    // history, which the next check handles.
                                    RecordCronologiaPatenti patenteArchiviata = ((dettaglioPatenteBaseCoClient.ListaCronologiaPatentiType)patente.Items[3]).patentePrecedente.OrderBy(rec => rec.dataEmissione).FirstOrDefault();
                                    // An empty previous number leaves VecchiaPatente at "".
                                    if ((patenteArchiviata != null) && (patenteArchiviata.numeroPatentePrecedente.numeroPatente != ""))
                                    {
                                        this.VecchiaPatente = patenteArchiviata.numeroPatentePrecedente.numeroPatente;
                                    }
                                }
                            }
                        }
                    }
                } finally {
                    // In finally, so Chiudi runs on both the success and the exception paths,
                    // before the outer catch logs anything.
                    client.Chiudi();
                }
            }
            catch (Exception ex)
            {
                // Message and stack trace are logged at Error level, then the bare throw rethrows
                // the same exception with its original stack trace.
                Log.Error(ex.Message + "\n\n" + ex.StackTrace);
                throw;
            }
        }

        /// <summary>
        /// Returns the text after the last '.', for example "a.b.LuogoEsteroOutputType" gives
        /// "LuogoEsteroOutputType". A string with no dot comes back whole, and a null argument
        /// throws.
        /// </summary>
        private string NomeNodo(string str)
        {
            return (str.Split('.').Last().ToString());
        }

        /// <summary>
        /// Maps an upper-case Italian state name to a three-letter code. Matching is exact and
        /// case-sensitive, including spaces and punctuation.
        /// </summary>
        private string DammiCodiceStatoMctc(string nomestato)
        {
            // The fallback result for any name not listed, null included, since no case matches
            // null. It is the same value the table gives for "STATO ESTERO NON DEFINITO".
            string statoOut = "XXX";

            // Near-identical names map to separate codes, such as "SERBIA E MONTENEGRO" and
            // "SERBIA MONTENEGRO". "PENISOLA D’ ISTRIA" uses a typographic apostrophe followed by
            // a space, and "PERU'" ends with a plain apostrophe, so callers must pass exactly
            // those characters.
            switch (nomestato)
            {
                case "AFAR E ISS": statoOut = "SOF"; break;
                case "AFGHANISTAN": statoOut = "AFG"; break;
                case "AFRICA DEL SUD OVEST": statoOut = "SWA"; break;
                case "ALBANIA": statoOut = "ALB"; break;
                case "ALGERIA": statoOut = "DZZ"; break;
                case "ANDORRA": statoOut = "AND"; break;
                case "ANGOLA": statoOut = "ANG"; break;
                case "ANGUILLA": statoOut = "ANL"; break;
                case "ANTIGUA E BARBUDA": statoOut = "ATG"; break;
                case "ANTILLE OLANDESI": statoOut = "NAD"; break;
                case "ARABIA SAUDITA": statoOut = "ARS"; break;
                case "ARGENTINA": statoOut = "RAG"; break;
                case "ARMENIA": statoOut = "ARM"; break;
                case "AURIGNY": statoOut = "GBA"; break;
                case "AUSTRALIA": statoOut = "AUL"; break;
                case "AUSTRIA": statoOut = "AAA"; break;
                case "AZERBAIJAN": statoOut = "AZE"; break;
                case "BAHAMAS": statoOut = "BSH"; break;
                case "BAHREIN": statoOut = "BRN"; break;
                case "BANGLADESH": statoOut = "BDH"; break;
                case "BARBADOS": statoOut = "BDS"; break;
                case "BELGIO": statoOut = "BBB"; break;
                case "BELIZE": statoOut = "BHZ"; break;
                case "BENIN": statoOut = "BEN"; break;
                case "BERMUDE": statoOut = "BER"; break;
                case "BHUTAN": statoOut = "BHU"; break;
                case "BIELORUSSIA": statoOut = "BYY"; break;
                case "BOLIVIA": statoOut = "RBL"; break;
                case "BOSNIA-ERZEGOVINA": statoOut = "BIH"; break;
                case "BOTSWANA": statoOut = "RBT"; break;
                case "BRASILE": statoOut = "BRS"; break;
                case "BRUNEI": statoOut = "BRU"; break;
                case "BULGARIA": statoOut = "BGA"; break;
                case "BURKINA FASO": statoOut = "AVT"; break;
                case "BURUNDI": statoOut = "RUD"; break;
                case "CAMBOGIA": statoOut = "KKK"; break;
                case "CAMERUN": statoOut = "CAM"; break;
                case "CANADA": statoOut = "CDN"; break;
                case "CECOSLOVACCHIA": statoOut = "CZE"; break;
                case "CIAD": statoOut = "CIA"; break;
                case "CILE": statoOut = "RCH"; break;
                case "CIPRO": statoOut = "CYD"; break;
                case "COLOMBIA": statoOut = "COL"; break;
                case "COMORE": statoOut = "COM"; break;
                case "CONCESSIONI": statoOut = "CCS"; break;
                case "CONGO BRAZZAVILLE": statoOut = "RCB"; break;
                case "COREA NORD": statoOut = "RPK"; break;
                case "COREA SUD": statoOut = "ROK"; break;
                case "COSTA D'AVORIO": statoOut = "CIV"; break;
                case "COSTA RICA": statoOut = "CRC"; break;
                case "CROAZIA": statoOut = "HRV"; break;
                case "CUBA": statoOut = "CCC"; break;
                case "DAHOMEY": statoOut = "DYM"; break;
                case "DANIMARCA": statoOut = "DKK"; break;
                case "DOMINICA": statoOut = "WDM"; break;
                case "ECUADOR": statoOut = "ECD"; break;
                case "EGITTO": statoOut = "ETT"; break;
                case "EL SALVADOR": statoOut = "SAL"; break;
                case "EMIRATI ARABI UNITI": statoOut = "UAE"; break;
                case "ERITREA": statoOut = "EAS"; break;
                case "ESTONIA": statoOut = "EST"; break;
                case "ETIOPIA": statoOut = "ETH"; break;
                case "FAER OER": statoOut = "FRR"; break;
                case "FALKLAND": statoOut = "FAL"; break;
                case "FEDERAZIONE RUSSA": statoOut = "URS"; break;
                case "FIGI": statoOut = "FJI"; break;
                case "FILIPPINE": statoOut = "RPP"; break;
                case "FINLANDIA": statoOut = "SFN"; break;
                case "FRANCIA": statoOut = "FFF"; break;
                case "GABON": statoOut = "GAB"; break;
                case "GAMBIA": statoOut = "WAG"; break;
                case "GEORGIA": statoOut = "GEO"; break;
                case "GHANA": statoOut = "GHN"; break;
                case "GIAMAICA": statoOut = "JAM"; break;
                case "GIAPPONE": statoOut = "JJJ"; break;
                case "GIBILTERRA": statoOut = "GBZ"; break;
                case "GIORDANIA": statoOut = "JOR"; break;
                case "GRAN BRETAGNA": statoOut = "GBR"; break;
                case "GRECIA": statoOut = "GRK"; break;
                case "GRENADA": statoOut = "WGN"; break;
                case "GUADALUPA": statoOut = "GUD"; break;
                case "GUAM": statoOut = "GUA"; break;
                case "GUATEMALA": statoOut = "GCA"; break;
                case "GUERSENEY": statoOut = "GBG"; break;
                case "GUINEA": statoOut = "GUI"; break;
                case "GUINEA EQUATORIALE": statoOut = "EQG"; break;
                case "GUINEA PORTOGHESE (GUINEA BISSAU)": statoOut = "GUP"; break;
                case "GUINEA SPAGNOLA (GUINEA EQUATORIALE)": statoOut = "GUS"; break;
                case "GUYANA": statoOut = "GUY"; break;
                case "GUYANA FRANCESE": statoOut = "GYF"; break;
                case "HAITI": statoOut = "RHT"; break;
                case "HONDURAS": statoOut = "HON"; break;
                case "HONG KONG": statoOut = "HKG"; break;
                case "IFNI": statoOut = "IFN"; break;
                case "INDIA": statoOut = "IND"; break;
                case "INDONESIA": statoOut = "RIN"; break;
                case "IRAN": statoOut = "IRN"; break;
                case "IRAQ": statoOut = "IRQ"; break;
                case "IRIAN OCCIDENTALE (NUOVA GUINEA OCCIDENTALE)": statoOut = "IRI"; break;
                case "IRLANDA": statoOut = "EIR"; break;
                case "ISLANDA": statoOut = "ISL"; break;
                case "ISOLA DI MAN": statoOut = "GBM"; break;
                case "ISOLA JERSEY (BALIATO DI JERSEY)": statoOut = "GBJ"; break;
                case "ISOLA MARCUS": statoOut = "MAR"; break;
                case "ISOLE CAPO VERDE (CAPO VERDE)": statoOut = "ICV"; break;
                case "ISOLE COOK E NIUE": statoOut = "COK"; break;
                case "ISOLE GILBERT E ELLIS": statoOut = "GIL"; break;
                case "ISOLE TONGA": statoOut = "TON"; break;
                case "ISOLE VERGINI": statoOut = "VER"; break;
                case "ISRAELE": statoOut = "ILE"; break;
                case "KAZAKISTAN": statoOut = "KAZ"; break;
                case "KENYA": statoOut = "EAK"; break;
                case "KIRGHIZISTAN": statoOut = "KSS"; break;
                case "KUWAIT": statoOut = "KWT"; break;
                case "LAOS": statoOut = "LAO"; break;
                case "LESOTHO": statoOut = "LST"; break;
                case "LETTONIA": statoOut = "LVA"; break;
                case "LIBANO": statoOut = "RLB"; break;
                case "LIBERIA": statoOut = "LBR"; break;
                case "LIBIA": statoOut = "LAR"; break;
                case "LIECHTENSTEIN": statoOut = "FLT"; break;
                case "LITUANIA": statoOut = "LTU"; break;
                case "LUSSEMBURGO": statoOut = "LLL"; break;
                case "MACAO": statoOut = "MAC"; break;
                case "MACEDONIA": statoOut = "MKD"; break;
                case "MADAGASCAR": statoOut = "RMG"; break;
                case "MALAWI": statoOut = "MWI"; break;
                case "MALDIVE": statoOut = "IMV"; break;
                case "MALESIA": statoOut = "MAL"; break;
                case "MALI": statoOut = "RMM"; break;
                case "MALTA": statoOut = "MMM"; break;
                case "MARIANNE": statoOut = "MCM"; break;
                case "MAROCCO": statoOut = "MAX"; break;
                case "MARTINICA": statoOut = "MRT"; break;
                case "MAURITANIA": statoOut = "RIM"; break;
                case "MAURITIUS": statoOut = "MSZ"; break;
                case "MESSICO": statoOut = "MEX"; break;
                case "MOLDOVA": statoOut = "MDA"; break;
                case "MONGOLIA": statoOut = "MGL"; break;
                case "MONTE SANTO (MONTE ATHOS)": statoOut = "MST"; break;
                case "MONTENEGRO": statoOut = "MNE"; break;
                case "MOZAMBICO": statoOut = "MOZ"; break;
                case "MYANMAR": statoOut = "BUR"; break;
                case "NAMIBIA": statoOut = "NAM"; break;
                case "NAURU": statoOut = "NAU"; break;
                case "NEPAL": statoOut = "NEP"; break;
                case "NIASSA": statoOut = "NPP"; break;
                case "NICARAGUA": statoOut = "NIC"; break;
                case "NIGER": statoOut = "NIG"; break;
                case "NIGERIA": statoOut = "WAN"; break;
                case "NORVEGIA": statoOut = "NNN"; break;
                case "NUOVA CALEDONIA": statoOut = "NCD"; break;
                case "NUOVA GUINEA NORD ORIENTALE (PAPUA NUOVA GUINEA)": statoOut = "NGN"; break;
                case "NUOVA ZELANDA": statoOut = "NZL"; break;
                case "NUOVE EBRIDI": statoOut = "NEB"; break;
                case "OMAN": statoOut = "OMN"; break;
                case "PAESI BASSI": statoOut = "NLD"; break;
                case "PAKISTAN": statoOut = "PAK"; break;
                case "PANAMA": statoOut = "PAN"; break;
                case "PAPUA NUOVA GUINEA": statoOut = "PNG"; break;
                case "PARAGUAY": statoOut = "PYG"; break;
                case "PENISOLA D’ ISTRIA": statoOut = "YUI"; break;
                case "PERU'": statoOut = "PER"; break;
                case "PITCAIRN": statoOut = "PIT"; break;
                case "POLINESIA": statoOut = "POL"; break;
                case "POLONIA": statoOut = "PLN"; break;
                case "PORTOGALLO": statoOut = "PPP"; break;
                case "PORTORICO": statoOut = "PRI"; break;
                case "PRINCIPATO DI MONACO": statoOut = "MCP"; break;
                case "QATAR": statoOut = "QQQ"; break;
                case "REPUBBLICA CECA": statoOut = "CSV"; break;
                case "REPUBBLICA CENTROAFRICANA": statoOut = "RCA"; break;
                case "REPUBBLICA DEL KOSOVO": statoOut = "RKS"; break;
                case "REPUBBLICA DEMOCRATICA DEL CONGO": statoOut = "RDC"; break;
                case "REPUBBLICA DEMOCRATICA TEDESCA": statoOut = "DDR"; break;
                case "REPUBBLICA DI CINA": statoOut = "RCW"; break;
                case "REPUBBLICA DI GIBUTI": statoOut = "DJJ"; break;
                case "REPUBBLICA DI VANUATU": statoOut = "VAN"; break;
                case "REPUBBLICA DOMINICANA": statoOut = "DOM"; break;
                case "REPUBBLICA FEDERALE DI GERMANIA": statoOut = "DDD"; break;
                case "REPUBBLICA POPOLARE CINESE": statoOut = "RPC"; break;
                case "REPUBBLICA SLOVACCA": statoOut = "SKV"; break;
                case "RIUNIONE": statoOut = "RIU"; break;
                case "ROMANIA": statoOut = "RRR"; break;
                case "RUANDA": statoOut = "RWA"; break;
                case "RYU KYU": statoOut = "RYU"; break;
                case "SABAH": statoOut = "SAB"; break;
                case "SAHARA SPAGNOLO": statoOut = "SAS"; break;
                case "SAINT KITTS E NEVIS": statoOut = "SCN"; break;
                case "SAINT VINCENT": statoOut = "WVC"; break;
                case "SAINT-PIERRE E MIQUELON": statoOut = "SPM"; break;
                case "SALOMONE BRITANNICHE": statoOut = "ISB"; break;
                case "SAMOA OCCIDENTALI": statoOut = "WSO"; break;
                case "SAMOA SWAIN": statoOut = "SAW"; break;
                case "SAN MARINO": statoOut = "RSM"; break;
                case "SANT'ELENA": statoOut = "SEL"; break;
                case "SANTA LUCIA": statoOut = "WLL"; break;
                case "SANTA SEDE": statoOut = "SCV"; break;
                case "SAO TOME' E PRINCIPE": statoOut = "STP"; break;
                case "SARAWAK": statoOut = "SAR"; break;
                case "SEICELLES": statoOut = "SYC"; break;
                case "SENEGAL": statoOut = "SNG"; break;
                case "SERBIA": statoOut = "YUG"; break;
                case "SERBIA E MONTENEGRO": statoOut = "SCG"; break;
                case "SERBIA MONTENEGRO": statoOut = "SEM"; break;
                case "SIERRA LEONE": statoOut = "WAL"; break;
                case "SIKKIM": statoOut = "SIK"; break;
                case "SINGAPORE": statoOut = "SGP"; break;
                case "SIRIA": statoOut = "SYR"; break;
                case "SLOVENIA": statoOut = "SLO"; break;
                case "SOMALIA": statoOut = "SOM"; break;
                case "SPAGNA": statoOut = "EEE"; break;
                case "SRI LANKA": statoOut = "CLM"; break;
                case "STATI TREGUA": statoOut = "SDT"; break;
                case "STATO ESTERO NON DEFINITO": statoOut = "XXX"; break;
                case "SUD AFRICA": statoOut = "ZAF"; break;
                case "SUDAN": statoOut = "SUD"; break;
                case "SURINAME": statoOut = "SME"; break;
                case "SVEZIA": statoOut = "SSS"; break;
                case "SVIZZERA": statoOut = "CHZ"; break;
                case "SWAZILAND": statoOut = "SDZ"; break;
                case "TERRITORIO BRITANNICO DELL'OCEANO INDIANO": statoOut = "TOI"; break;
                case "TAJIKISTAN": statoOut = "TJK"; break;
                case "TANGANIKA": statoOut = "EAW"; break;
                case "TANZANIA": statoOut = "EAT"; break;
                case "THAILANDIA": statoOut = "TTT"; break;
                case "TIMOR": statoOut = "TIM"; break;
                case "TOGO": statoOut = "TGO"; break;
                case "TRANSKEI": statoOut = "TRA"; break;
                case "TRINIDAD": statoOut = "TTG"; break;
                case "TUNISIA": statoOut = "TNS"; break;
                case "TURCHIA": statoOut = "TRC"; break;
                case "TURKMENISTAN": statoOut = "TKM"; break;
                case "U.S.A.": statoOut = "USA"; break;
                case "UCRAINA": statoOut = "UKR"; break;
                case "UGANDA": statoOut = "EAU"; break;
                case "UNGHERIA": statoOut = "HHH"; break;
                case "UNIONE REPUBBLICHE SOCIALISTE SOVIETICHE": statoOut = "SUN"; break;
                case "URUGUAY": statoOut = "UUU"; break;
                case "UZBEKISTAN": statoOut = "UZB"; break;
                case "VENEZUELA": statoOut = "YVZ"; break;
                case "VIETNAM": statoOut = "RPV"; break;
                case "WALLIS E FUTUNA": statoOut = "WFT"; break;
                case "YEMEN NORD": statoOut = "YEM"; break;
                case "YEMEN SUD": statoOut = "ADN"; break;
                case "YUGOSLAVIA": statoOut = "JUG"; break;
                case "ZAIRE": statoOut = "ZRE"; break;
                case "ZAMBIA": statoOut = "ZZZ"; break;
                case "ZIMBABWE": statoOut = "ZIM"; break;
            }
            // Returns either the code from the matched case or the "XXX" fallback.
            return statoOut;
        }
    }
}
