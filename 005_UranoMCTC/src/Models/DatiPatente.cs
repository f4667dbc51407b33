/*
 * Looks up a person's driving licence in the dettaglioPatente SOAP service and flattens the answer
 * into string properties. The constructor does all the work. It blanks every string property and
 * attaches a SecurityHeader with the caller's credentials. It then queries by the CodiceFiscale
 * value. If that answer is an ErrorType and enough personal data is present, it asks once more by
 * name, birth date and birth place. An error answer fills CodiceErrore and DescrizioneErrore,
 * while a successful one is split into province, number, letter, dates, an authorisation code and
 * a previous licence number. NomeNodo tells response items apart by their type name, and
 * DammiCodiceStatoMctc turns a foreign birth-country name into the code sent in the second query.
 */
using System;
using System.Linq;
using System.Net;
using System.Net.Security;
using System.Reflection;
using UranoMCTC.dettaglioPatenteBaseCoClient;

namespace UranoMCTC.Models
{
    /// <summary>
    /// Result object whose properties are all filled during construction, so a caller reads them
    /// right after new and never calls a method. Either the error pair or the licence fields carry
    /// data, never both, and every property not reached stays an empty string rather than null.
    /// </summary>
    public class DatiPatente
    {
        /// <summary>
        /// Taken from the authorisation list, not from a dedicated category field: it is the
        /// codiceAbilitazione that sorts first in descending order.
        /// </summary>
        public string PatenteCategoria { get; set; }
        /// <summary>
        /// The first two characters of the current licence number.
        /// </summary>
        public string ProvRilascioPatente { get; set; }
        /// <summary>
        /// The licence number with its first two characters and its last character removed.
        /// </summary>
        public string PatenteNumero { get; set; }
        /// <summary>
        /// The single last character of the current licence number.
        /// </summary>
        public string PatenteLettera { get; set; }
        /// <summary>
        /// Issue date re-rendered with the custom pattern dd/MM/yyyy, where "/" is replaced by the
        /// current culture's date separator.
        /// </summary>
        public string PatenteDataRilascio { get; set; }
        /// <summary>
        /// Expiry date, formatted the same way as PatenteDataRilascio.
        /// </summary>
        public string PatenteDataScadenza { get; set; }
        /// <summary>
        /// Number of the previous licence with the earliest dataEmissione, filled only when the
        /// response carries a fourth item with that history and the number is non-empty.
        /// </summary>
        public string VecchiaPatente { get; set; }
        /// <summary>
        /// First entry of the service's error code list. It stays empty on success, so an empty
        /// value together with an empty PatenteNumero means no current licence number was returned.
        /// </summary>
        public string CodiceErrore { get; set; }
        /// <summary>
        /// First entry of the service's error description list, paired with CodiceErrore.
        /// </summary>
        public string DescrizioneErrore { get; set; }

        /// <summary>
        /// Performs one or two synchronous service calls while the object is being built. The
        /// second call needs non-empty Cognome, Nome and DataNascita, plus either both
        /// ProviciaNascita and ComuneNascita or a StatoEsteroNascita. Service errors reported
        /// inside the response do not throw; they only set CodiceErrore. Any exception is logged
        /// and rethrown, so the caller gets no instance.
        /// </summary>
        public DatiPatente(DatiRichiestaTarga datiRichiesta, String Username, String Password)
        {
            // Reflection sets every public string property to "" before any call. Fields the
            // response never reaches therefore read as empty, and the empty-string checks used by
            // callers work even after an early error.
            foreach (PropertyInfo prop in this.GetType().GetProperties())
            {
                if (prop.PropertyType == typeof(string))
                    prop.SetValue(this, "");
            }
            // The outer try exists only to log any failure, including parse and cast errors below,
            // before passing it on unchanged.
            try
            {
                // ServicePointManager.SecurityProtocol is process-wide static state. Assigning it
                // here forces TLS 1.2 for every later connection in the process, not just this
                // client, and replaces any protocols set elsewhere.
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

                // A new proxy is created for each lookup. The inner try/finally makes sure Chiudi
                // runs on it whether the calls succeed or throw.
                var client = new dettaglioPatenteBaseClient();
                try
                {
                    // OperationContextScope binds an operation context to this client's channel.
                    // Headers added to it apply to every call made inside the using block, so the
                    // retry below carries the same security header as the first call.
                    using (new System.ServiceModel.OperationContextScope(client.InnerChannel))
                    {
                        // Credentials travel only in this WS-Security header; the request body's
                        // login element is sent empty.
                        System.ServiceModel.OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        // The input type holds a single Item, so it identifies the person either
                        // by the CodiceFiscale string (first call) or by an AnagraficaRicercaType
                        // (retry).
                        AmbitoPatenteInputType codf = new AmbitoPatenteInputType();
                        codf.Item = datiRichiesta.CodiceFiscale;

                        var req = new DettaglioPatenteRequestType();
                        req.ambitoPatenteBase = codf;
                        // An empty LoginType is still assigned so the element is present in the
                        // request.
                        req.login = new LoginType();
                        // Both PDF flags are false, so the request asks for no PDF content and the
                        // parsing below only deals with data items.
                        req.pdf = false;
                        req.pdfAnteprimaPatente = false;

                        // First attempt: lookup by CodiceFiscale only.
                        var response1 = client.dettaglioPatente(req);
                        // Items[0] is compared by its short type name. For a proxy type that does
                        // not override ToString, ToString gives the full type name, for example
                        // "UranoMCTC.dettaglioPatenteBaseCoClient.ErrorType", and NomeNodo reduces
                        // it to "ErrorType". The fallback runs only when this first call fails and
                        // surname, name and birth date are all non-empty.
                        if (NomeNodo(response1.Items[0].ToString()) == "ErrorType" && datiRichiesta.Cognome != "" && datiRichiesta.Nome != "" && datiRichiesta.DataNascita != "")
                        {
                            // A birth place is also required: either an Italian province and
                            // municipality together, or a foreign state. With only a province and
                            // no municipality and no state, no retry is made and the first error
                            // is reported.
                            if ((datiRichiesta.ProviciaNascita != "" && datiRichiesta.ComuneNascita != "") || datiRichiesta.StatoEsteroNascita != "")
                            {
                                AnagraficaRicercaType anag = new AnagraficaRicercaType();
                                anag.cognome = datiRichiesta.Cognome;
                                anag.nome = datiRichiesta.Nome;
                                // Convert.ToDateTime parses DataNascita with the current culture.
                                // A string it cannot read throws, which the outer catch logs and
                                // rethrows.
                                anag.Item = Convert.ToDateTime(datiRichiesta.DataNascita);
                                // Created up front but attached to the request only in the
                                // Italian-birth branch.
                                LuogoItalianoInputType luogocom = new LuogoItalianoInputType();
                                // A non-empty foreign state wins even when province and
                                // municipality are also filled.
                                if (datiRichiesta.StatoEsteroNascita != "")
                                {
                                    anag.origineNascita = OrigineNascitaType.E;
                                    // Item1 receives the code string for a foreign birth. Names
                                    // missing from the table send "XXX".
                                    anag.Item1 = DammiCodiceStatoMctc(datiRichiesta.StatoEsteroNascita);
                                }
                                else
                                {
                                    // Italian birth sends the municipality description and
                                    // province abbreviation as given, with no lookup.
                                    anag.origineNascita = OrigineNascitaType.I;
                                    luogocom.descrizioneComune = datiRichiesta.ComuneNascita;
                                    luogocom.siglaProvincia = datiRichiesta.ProviciaNascita;
                                    anag.Item1 = luogocom;
                                }
                                // The input and the request are rebuilt from scratch with the same
                                // flags as the first call; only the identifying Item differs.
                                codf = new AmbitoPatenteInputType();
                                codf.Item = anag;

                                req = new DettaglioPatenteRequestType();
                                req.ambitoPatenteBase = codf;
                                req.login = new LoginType();
                                req.pdf = false;
                                req.pdfAnteprimaPatente = false;
                                response1 = new DettaglioPatenteResponseType();
                                // The retry's answer replaces the first one. Everything below sees
                                // only this second response, and the first error is discarded.
                                response1 = client.dettaglioPatente(req);
                            }
                        }
                        // Checks whichever response is current: the first one when no retry was
                        // made, otherwise the retry's.
                        if (NomeNodo(response1.Items[0].ToString()) == "ErrorType")
                        {
                            // An ErrorType carries its code and description as parallel arrays.
                            // Only index 0 of each is kept.
                            ErrorType err = (ErrorType)response1.Items[0];
                            CodiceErrore = err.codiceErrore[0];
                            DescrizioneErrore = err.descrizioneErrore[0];
                            // Logged at Information level with no exception thrown. The caller
                            // detects failure by a non-empty CodiceErrore.
                            Serilog.Log.Information(CodiceErrore + ": " + DescrizioneErrore);
                        }
                        else
                        {
                            // Re-blanked explicitly, although the reflection loop already set them
                            // to "".
                            CodiceErrore = "";
                            DescrizioneErrore = "";
                            // On success, Items[0] is treated as the base output, and its third
                            // item (index 2) as the licence data. A response shaped differently
                            // throws InvalidCastException, which is logged and rethrown.
                            var xx = (DettaglioPatenteBaseOutputType)response1.Items[0];
                            var ee = (DatiPatenteOutputType)xx.Items[2];
                            // Every licence field, including dates and category, is filled only
                            // when a current licence number exists. Otherwise the object ends with
                            // all fields empty and no error code.
                            if (ee.patenteAttuale.numeroPatente != null && ee.patenteAttuale.numeroPatente != "")
                            {
                                // Worked split for a number "AB1234567C": ProvRilascioPatente =
                                // "AB", tmp = "1234567C", PatenteNumero = "1234567",
                                // PatenteLettera = "C".
                                ProvRilascioPatente = ee.patenteAttuale.numeroPatente.Substring(0, 2);
                                String tmp = ee.patenteAttuale.numeroPatente.Substring(2);
                                // Drops the last character of the remainder; that character is
                                // kept separately as PatenteLettera.
                                PatenteNumero = tmp.Substring(0, tmp.Length - 1);
                                PatenteLettera = tmp.Substring(tmp.Length - 1);
                                // Convert.ToDateTime normalises whatever type dataEmissione holds,
                                // so the output is day, month, four-digit year. For example, 5
                                // March 2020 becomes 05/03/2020 under a culture whose date
                                // separator is "/".
                                PatenteDataRilascio = Convert.ToDateTime(ee.dataEmissione).ToString("dd/MM/yyyy");
                                PatenteDataScadenza = Convert.ToDateTime(ee.dataScadenza).ToString("dd/MM/yyyy");
                                // Sorting by codiceAbilitazione in descending order and taking the
                                // first element keeps the code that compares greatest as a string.
                                // For example, between "A" and "B" it keeps "B".
                                var i = ee.listaAbilitazioniPatenteAttuale.OrderByDescending(rec => rec.codiceAbilitazione).FirstOrDefault();
                                PatenteCategoria = i.codiceAbilitazione;
                                // A fourth item is optional. When present it is treated as the
                                // licence history list.
                                if (xx.Items.Count() > 3)
                                {
                                    var cp = (ListaCronologiaPatentiType)xx.Items[3];
                                    // Ascending sort by dataEmissione, so the oldest previous
                                    // licence is chosen, not the most recent one.
                                    var v = cp.patentePrecedente.OrderBy(rec => rec.dataEmissione).FirstOrDefault();
                                    // v is null when the history list is empty. An empty number is
                                    // skipped so VecchiaPatente keeps its "" default.
                                    if (v != null && v.numeroPatentePrecedente.numeroPatente != "")
                                    {
                                        VecchiaPatente = v.numeroPatentePrecedente.numeroPatente;
                                    }
                                }


                            }
                        }
                    }
                }
                finally
                {
                    // Runs after the using block has disposed the operation scope, and it runs on
                    // both the success path and the exception path.
                    client.Chiudi();
                }
            }
            catch (Exception e)
            {
                // Message and stack trace are written at Error level before the exception leaves
                // the constructor.
                Serilog.Log.Error(e.Message + "\n\n" + e.StackTrace);
                // A bare throw rethrows the same exception with its original stack trace, so
                // callers see where it actually failed.
                throw;
            }
        }


        /// <summary>
        /// Returns the text after the last '.', for example "A.B.ErrorType" gives "ErrorType". A
        /// string with no dot is returned whole.
        /// </summary>
        private string NomeNodo(string str)
        {
            return str.Split('.').Last().ToString();
        }

        /// <summary>
        /// Maps an Italian country name to the three-letter code sent as Item1 for a foreign birth.
        /// The match is exact: case, spacing and punctuation must be identical to a case label. Any
        /// unmatched name, including null, returns "XXX".
        /// </summary>
        private string DammiCodiceStatoMctc(string nomestato)
        {
            // Fallback for names not in the table. It is the same value the table gives for "STATO
            // ESTERO NON DEFINITO".
            var ret = "XXX";
            // A switch on a string compares with ordinal equality, so "Francia" or "FRANCIA " does
            // not match "FRANCIA".
            switch (nomestato)
            {
                case "AFAR E ISS":
                    ret = "SOF";
                    break;
                case "AFGHANISTAN":
                    ret = "AFG";
                    break;
                case "AFRICA DEL SUD OVEST":
                    ret = "SWA";
                    break;
                case "ALBANIA":
                    ret = "ALB";
                    break;
                case "ALGERIA":
                    ret = "DZZ";
                    break;
                case "ANDORRA":
                    ret = "AND";
                    break;
                case "ANGOLA":
                    ret = "ANG";
                    break;
                case "ANGUILLA":
                    ret = "ANL";
                    break;
                case "ANTIGUA E BARBUDA":
                    ret = "ATG";
                    break;
                case "ANTILLE OLANDESI":
                    ret = "NAD";
                    break;
                case "ARABIA SAUDITA":
                    ret = "ARS";
                    break;
                case "ARGENTINA":
                    ret = "RAG";
                    break;
                case "ARMENIA":
                    ret = "ARM";
                    break;
                case "AURIGNY":
                    ret = "GBA";
                    break;
                case "AUSTRALIA":
                    ret = "AUL";
                    break;
                case "AUSTRIA":
                    ret = "AAA";
                    break;
                case "AZERBAIJAN":
                    ret = "AZE";
                    break;
                case "BAHAMAS":
                    ret = "BSH";
                    break;
                case "BAHREIN":
                    ret = "BRN";
                    break;
                case "BANGLADESH":
                    ret = "BDH";
                    break;
                case "BARBADOS":
                    ret = "BDS";
                    break;
                case "BELGIO":
                    ret = "BBB";
                    break;
                case "BELIZE":
                    ret = "BHZ";
                    break;
                case "BENIN":
                    ret = "BEN";
                    break;
                case "BERMUDE":
                    ret = "BER";
                    break;
                case "BHUTAN":
                    ret = "BHU";
                    break;
                case "BIELORUSSIA":
                    ret = "BYY";
                    break;
                case "BOLIVIA":
                    ret = "RBL";
                    break;
                case "BOSNIA-ERZEGOVINA":
                    ret = "BIH";
                    break;
                case "BOTSWANA":
                    ret = "RBT";
                    break;
                case "BRASILE":
                    ret = "BRS";
                    break;
                case "BRUNEI":
                    ret = "BRU";
                    break;
                case "BULGARIA":
                    ret = "BGA";
                    break;
                case "BURKINA FASO":
                    ret = "AVT";
                    break;
                case "BURUNDI":
                    ret = "RUD";
                    break;
                case "CAMBOGIA":
                    ret = "KKK";
                    break;
                case "CAMERUN":
                    ret = "CAM";
                    break;
                case "CANADA":
                    ret = "CDN";
                    break;
                case "CECOSLOVACCHIA":
                    ret = "CZE";
                    break;
                case "CIAD":
                    ret = "CIA";
                    break;
                case "CILE":
                    ret = "RCH";
                    break;
                case "CIPRO":
                    ret = "CYD";
                    break;
                case "COLOMBIA":
                    ret = "COL";
                    break;
                case "COMORE":
                    ret = "COM";
                    break;
                case "CONCESSIONI":
                    ret = "CCS";
                    break;
                case "CONGO BRAZZAVILLE":
                    ret = "RCB";
                    break;
                case "COREA NORD":
                    ret = "RPK";
                    break;
                case "COREA SUD":
                    ret = "ROK";
                    break;
                case "COSTA D'AVORIO":
                    ret = "CIV";
                    break;
                case "COSTA RICA":
                    ret = "CRC";
                    break;
                case "CROAZIA":
                    ret = "HRV";
                    break;
                case "CUBA":
                    ret = "CCC";
                    break;
                case "DAHOMEY":
                    ret = "DYM";
                    break;
                case "DANIMARCA":
                    ret = "DKK";
                    break;
                case "DOMINICA":
                    ret = "WDM";
                    break;
                case "ECUADOR":
                    ret = "ECD";
                    break;
                case "EGITTO":
                    ret = "ETT";
                    break;
                case "EL SALVADOR":
                    ret = "SAL";
                    break;
                case "EMIRATI ARABI UNITI":
                    ret = "UAE";
                    break;
                case "ERITREA":
                    ret = "EAS";
                    break;
                case "ESTONIA":
                    ret = "EST";
                    break;
                case "ETIOPIA":
                    ret = "ETH";
                    break;
                case "FAER OER":
                    ret = "FRR";
                    break;
                case "FALKLAND":
                    ret = "FAL";
                    break;
                case "FEDERAZIONE RUSSA":
                    ret = "URS";
                    break;
                case "FIGI":
                    ret = "FJI";
                    break;
                case "FILIPPINE":
                    ret = "RPP";
                    break;
                case "FINLANDIA":
                    ret = "SFN";
                    break;
                case "FRANCIA":
                    ret = "FFF";
                    break;
                case "GABON":
                    ret = "GAB";
                    break;
                case "GAMBIA":
                    ret = "WAG";
                    break;
                case "GEORGIA":
                    ret = "GEO";
                    break;
                case "GHANA":
                    ret = "GHN";
                    break;
                case "GIAMAICA":
                    ret = "JAM";
                    break;
                case "GIAPPONE":
                    ret = "JJJ";
                    break;
                case "GIBILTERRA":
                    ret = "GBZ";
                    break;
                case "GIORDANIA":
                    ret = "JOR";
                    break;
                case "GRAN BRETAGNA":
                    ret = "GBR";
                    break;
                case "GRECIA":
                    ret = "GRK";
                    break;
                case "GRENADA":
                    ret = "WGN";
                    break;
                case "GUADALUPA":
                    ret = "GUD";
                    break;
                case "GUAM":
                    ret = "GUA";
                    break;
                case "GUATEMALA":
                    ret = "GCA";
                    break;
                case "GUERSENEY":
                    ret = "GBG";
                    break;
                case "GUINEA":
                    ret = "GUI";
                    break;
                case "GUINEA EQUATORIALE":
                    ret = "EQG";
                    break;
                case "GUINEA PORTOGHESE (GUINEA BISSAU)":
                    ret = "GUP";
                    break;
                case "GUINEA SPAGNOLA (GUINEA EQUATORIALE)":
                    ret = "GUS";
                    break;
                case "GUYANA":
                    ret = "GUY";
                    break;
                case "GUYANA FRANCESE":
                    ret = "GYF";
                    break;
                case "HAITI":
                    ret = "RHT";
                    break;
                case "HONDURAS":
                    ret = "HON";
                    break;
                case "HONG KONG":
                    ret = "HKG";
                    break;
                case "IFNI":
                    ret = "IFN";
                    break;
                case "INDIA":
                    ret = "IND";
                    break;
                case "INDONESIA":
                    ret = "RIN";
                    break;
                case "IRAN":
                    ret = "IRN";
                    break;
                case "IRAQ":
                    ret = "IRQ";
                    break;
                case "IRIAN OCCIDENTALE (NUOVA GUINEA OCCIDENTALE)":
                    ret = "IRI";
                    break;
                case "IRLANDA":
                    ret = "EIR";
                    break;
                case "ISLANDA":
                    ret = "ISL";
                    break;
                case "ISOLA DI MAN":
                    ret = "GBM";
                    break;
                case "ISOLA JERSEY (BALIATO DI JERSEY)":
                    ret = "GBJ";
                    break;
                case "ISOLA MARCUS":
                    ret = "MAR";
                    break;
                case "ISOLE CAPO VERDE (CAPO VERDE)":
                    ret = "ICV";
                    break;
                case "ISOLE COOK E NIUE":
                    ret = "COK";
                    break;
                case "ISOLE GILBERT E ELLIS":
                    ret = "GIL";
                    break;
                case "ISOLE TONGA":
                    ret = "TON";
                    break;
                case "ISOLE VERGINI":
                    ret = "VER";
                    break;
                case "ISRAELE":
                    ret = "ILE";
                    break;
                case "KAZAKISTAN":
                    ret = "KAZ";
                    break;
                case "KENYA":
                    ret = "EAK";
                    break;
                case "KIRGHIZISTAN":
                    ret = "KSS";
                    break;
                case "KUWAIT":
                    ret = "KWT";
                    break;
                case "LAOS":
                    ret = "LAO";
                    break;
                case "LESOTHO":
                    ret = "LST";
                    break;
                case "LETTONIA":
                    ret = "LVA";
                    break;
                case "LIBANO":
                    ret = "RLB";
                    break;
                case "LIBERIA":
                    ret = "LBR";
                    break;
                case "LIBIA":
                    ret = "LAR";
                    break;
                case "LIECHTENSTEIN":
                    ret = "FLT";
                    break;
                case "LITUANIA":
                    ret = "LTU";
                    break;
                case "LUSSEMBURGO":
                    ret = "LLL";
                    break;
                case "MACAO":
                    ret = "MAC";
                    break;
                case "MACEDONIA":
                    ret = "MKD";
                    break;
                case "MADAGASCAR":
                    ret = "RMG";
                    break;
                case "MALAWI":
                    ret = "MWI";
                    break;
                case "MALDIVE":
                    ret = "IMV";
                    break;
                case "MALESIA":
                    ret = "MAL";
                    break;
                case "MALI":
                    ret = "RMM";
                    break;
                case "MALTA":
                    ret = "MMM";
                    break;
                case "MARIANNE":
                    ret = "MCM";
                    break;
                case "MAROCCO":
                    ret = "MAX";
                    break;
                case "MARTINICA":
                    ret = "MRT";
                    break;
                case "MAURITANIA":
                    ret = "RIM";
                    break;
                case "MAURITIUS":
                    ret = "MSZ";
                    break;
                case "MESSICO":
                    ret = "MEX";
                    break;
                case "MOLDOVA":
                    ret = "MDA";
                    break;
                case "MONGOLIA":
                    ret = "MGL";
                    break;
                case "MONTE SANTO (MONTE ATHOS)":
                    ret = "MST";
                    break;
                case "MONTENEGRO":
                    ret = "MNE";
                    break;
                case "MOZAMBICO":
                    ret = "MOZ";
                    break;
                case "MYANMAR":
                    ret = "BUR";
                    break;
                case "NAMIBIA":
                    ret = "NAM";
                    break;
                case "NAURU":
                    ret = "NAU";
                    break;
                case "NEPAL":
                    ret = "NEP";
                    break;
                case "NIASSA":
                    ret = "NPP";
                    break;
                case "NICARAGUA":
                    ret = "NIC";
                    break;
                case "NIGER":
                    ret = "NIG";
                    break;
                case "NIGERIA":
                    ret = "WAN";
                    break;
                case "NORVEGIA":
                    ret = "NNN";
                    break;
                case "NUOVA CALEDONIA":
                    ret = "NCD";
                    break;
                case "NUOVA GUINEA NORD ORIENTALE (PAPUA NUOVA GUINEA)":
                    ret = "NGN";
                    break;
                case "NUOVA ZELANDA":
                    ret = "NZL";
                    break;
                case "NUOVE EBRIDI":
                    ret = "NEB";
                    break;
                case "OMAN":
                    ret = "OMN";
                    break;
                case "PAESI BASSI":
                    ret = "NLD";
                    break;
                case "PAKISTAN":
                    ret = "PAK";
                    break;
                case "PANAMA":
                    ret = "PAN";
                    break;
                case "PAPUA NUOVA GUINEA":
                    ret = "PNG";
                    break;
                case "PARAGUAY":
                    ret = "PYG";
                    break;
                // This label uses a typographic apostrophe followed by a space, so an input typed
                // with a plain apostrophe falls through to "XXX".
                case "PENISOLA D’ ISTRIA":
                    ret = "YUI";
                    break;
                // This label ends with a plain ASCII apostrophe, unlike the one above.
                case "PERU'":
                    ret = "PER";
                    break;
                case "PITCAIRN":
                    ret = "PIT";
                    break;
                case "POLINESIA":
                    ret = "POL";
                    break;
                case "POLONIA":
                    ret = "PLN";
                    break;
                case "PORTOGALLO":
                    ret = "PPP";
                    break;
                case "PORTORICO":
                    ret = "PRI";
                    break;
                case "PRINCIPATO DI MONACO":
                    ret = "MCP";
                    break;
                case "QATAR":
                    ret = "QQQ";
                    break;
                case "REPUBBLICA CECA":
                    ret = "CSV";
                    break;
                case "REPUBBLICA CENTROAFRICANA":
                    ret = "RCA";
                    break;
                case "REPUBBLICA DEL KOSOVO":
                    ret = "RKS";
                    break;
                case "REPUBBLICA DEMOCRATICA DEL CONGO":
                    ret = "RDC";
                    break;
                case "REPUBBLICA DEMOCRATICA TEDESCA":
                    ret = "DDR";
                    break;
                case "REPUBBLICA DI CINA":
                    ret = "RCW";
                    break;
                case "REPUBBLICA DI GIBUTI":
                    ret = "DJJ";
                    break;
                case "REPUBBLICA DI VANUATU":
                    ret = "VAN";
                    break;
                case "REPUBBLICA DOMINICANA":
                    ret = "DOM";
                    break;
                case "REPUBBLICA FEDERALE DI GERMANIA":
                    ret = "DDD";
                    break;
                case "REPUBBLICA POPOLARE CINESE":
                    ret = "RPC";
                    break;
                case "REPUBBLICA SLOVACCA":
                    ret = "SKV";
                    break;
                case "RIUNIONE":
                    ret = "RIU";
                    break;
                case "ROMANIA":
                    ret = "RRR";
                    break;
                case "RUANDA":
                    ret = "RWA";
                    break;
                case "RYU KYU":
                    ret = "RYU";
                    break;
                case "SABAH":
                    ret = "SAB";
                    break;
                case "SAHARA SPAGNOLO":
                    ret = "SAS";
                    break;
                case "SAINT KITTS E NEVIS":
                    ret = "SCN";
                    break;
                case "SAINT VINCENT":
                    ret = "WVC";
                    break;
                case "SAINT-PIERRE E MIQUELON":
                    ret = "SPM";
                    break;
                case "SALOMONE BRITANNICHE":
                    ret = "ISB";
                    break;
                case "SAMOA OCCIDENTALI":
                    ret = "WSO";
                    break;
                case "SAMOA SWAIN":
                    ret = "SAW";
                    break;
                case "SAN MARINO":
                    ret = "RSM";
                    break;
                case "SANT'ELENA":
                    ret = "SEL";
                    break;
                case "SANTA LUCIA":
                    ret = "WLL";
                    break;
                case "SANTA SEDE":
                    ret = "SCV";
                    break;
                case "SAO TOME' E PRINCIPE":
                    ret = "STP";
                    break;
                case "SARAWAK":
                    ret = "SAR";
                    break;
                case "SEICELLES":
                    ret = "SYC";
                    break;
                case "SENEGAL":
                    ret = "SNG";
                    break;
                case "SERBIA":
                    ret = "YUG";
                    break;
                // This name and "SERBIA MONTENEGRO" below differ only by " E " and map to
                // different codes, so the exact spelling of the input decides which code is sent.
                case "SERBIA E MONTENEGRO":
                    ret = "SCG";
                    break;
                case "SERBIA MONTENEGRO":
                    ret = "SEM";
                    break;
                case "SIERRA LEONE":
                    ret = "WAL";
                    break;
                case "SIKKIM":
                    ret = "SIK";
                    break;
                case "SINGAPORE":
                    ret = "SGP";
                    break;
                case "SIRIA":
                    ret = "SYR";
                    break;
                case "SLOVENIA":
                    ret = "SLO";
                    break;
                case "SOMALIA":
                    ret = "SOM";
                    break;
                case "SPAGNA":
                    ret = "EEE";
                    break;
                case "SRI LANKA":
                    ret = "CLM";
                    break;
                case "STATI TREGUA":
                    ret = "SDT";
                    break;
                // Listed explicitly, yet it returns the same value as the default.
                case "STATO ESTERO NON DEFINITO":
                    ret = "XXX";
                    break;
                case "SUD AFRICA":
                    ret = "ZAF";
                    break;
                case "SUDAN":
                    ret = "SUD";
                    break;
                case "SURINAME":
                    ret = "SME";
                    break;
                case "SVEZIA":
                    ret = "SSS";
                    break;
                case "SVIZZERA":
                    ret = "CHZ";
                    break;
                case "SWAZILAND":
                    ret = "SDZ";
                    break;
                case "TERRITORIO BRITANNICO DELL'OCEANO INDIANO":
                    ret = "TOI";
                    break;
                case "TAJIKISTAN":
                    ret = "TJK";
                    break;
                case "TANGANIKA":
                    ret = "EAW";
                    break;
                case "TANZANIA":
                    ret = "EAT";
                    break;
                case "THAILANDIA":
                    ret = "TTT";
                    break;
                case "TIMOR":
                    ret = "TIM";
                    break;
                case "TOGO":
                    ret = "TGO";
                    break;
                case "TRANSKEI":
                    ret = "TRA";
                    break;
                case "TRINIDAD":
                    ret = "TTG";
                    break;
                case "TUNISIA":
                    ret = "TNS";
                    break;
                case "TURCHIA":
                    ret = "TRC";
                    break;
                case "TURKMENISTAN":
                    ret = "TKM";
                    break;
                // The dots are part of the label; "USA" without dots is unmatched and returns
                // "XXX".
                case "U.S.A.":
                    ret = "USA";
                    break;
                case "UCRAINA":
                    ret = "UKR";
                    break;
                case "UGANDA":
                    ret = "EAU";
                    break;
                case "UNGHERIA":
                    ret = "HHH";
                    break;
                case "UNIONE REPUBBLICHE SOCIALISTE SOVIETICHE":
                    ret = "SUN";
                    break;
                case "URUGUAY":
                    ret = "UUU";
                    break;
                case "UZBEKISTAN":
                    ret = "UZB";
                    break;
                case "VENEZUELA":
                    ret = "YVZ";
                    break;
                case "VIETNAM":
                    ret = "RPV";
                    break;
                case "WALLIS E FUTUNA":
                    ret = "WFT";
                    break;
                case "YEMEN NORD":
                    ret = "YEM";
                    break;
                case "YEMEN SUD":
                    ret = "ADN";
                    break;
                case "YUGOSLAVIA":
                    ret = "JUG";
                    break;
                case "ZAIRE":
                    ret = "ZRE";
                    break;
                case "ZAMBIA":
                    ret = "ZZZ";
                    break;
                case "ZIMBABWE":
                    ret = "ZIM";
                    break;
            }
            // Always returns a non-null three-letter string, either from a case or the default.
            return ret;
        }
    }
}
