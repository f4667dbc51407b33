/*
 * Looks up one vehicle by plate through a SOAP web service and copies the owner and vehicle data
 * into flat string properties. All the work happens in the constructor. It first blanks every
 * property. It then sends the plate, with the credentials in a message header. Finally it walks
 * the response, telling its polymorphic items apart by type name with NomeNodo. A service-side
 * error fills only CodiceErrore and DescrizioneErrore, while a success fills the owner's identity,
 * birthplace, residence, the model and, on request, the PDF. Exceptions are logged and rethrown,
 * so no instance exists after one.
 */
using System;
using System.Linq;
using System.ServiceModel;
using UranoMCTC.dettaglioMotoveicoloCoClient;
using System.Windows.Forms;

namespace UranoMCTC.Models
{
    /// <summary>
    /// Each instance holds the result of a single lookup made in its constructor; to query another
    /// plate, or the same plate again, a new object is built.
    /// </summary>
    public class DatiComproprietarioMotoveicolo
    {
        public string Cognome { get; set; }
        public string Nome { get; set; }
        public string Sesso { get; set; }
        public string DataNascita { get; set; }
        public string ComuneNascita { get; set; }
        public string ProvinciaNascita { get; set; }
        public string StatoNascita { get; set; }
        public string CAPNascita { get; set; }
        public string CodiceCatastaleNascita { get; set; }
        public string LocalitaEsteraNascita { get; set; }
        public string CodISTATNascita { get; set; }
        public string CodiceFiscale { get; set; }
        public string ComuneResidenza { get; set; }
        public string ProvinciaResidenza { get; set; }
        public string StatoResidenza { get; set; }
        public string CapResidenza { get; set; }
        public string CodiceCatastaleResidenza { get; set; }
        public string LocalitaEsteraResidenza { get; set; }
        public string CodISTATResidenza { get; set; }
        public string IndirizzoResidenza { get; set; }
        public string Marca { get; set; }
        public string Modello { get; set; }
        /// <summary>
        /// Stays "" after a successful response; when the response is an ErrorType it is set
        /// together with DescrizioneErrore.
        /// </summary>
        public string CodiceErrore { get; set; }
        public string DescrizioneErrore { get; set; }
        /// <summary>
        /// Filled only when pdf is true and the response carries document bytes; the same bytes are
        /// also written to a file under the application folder.
        /// </summary>
        public string PDF_Base64 { get; set; }

        /// <summary>
        /// Targa is sent as the plate number, Username and Password travel in a SOAP header, and
        /// pdf asks for the document to be attached. Any field the response does not cover keeps
        /// the "" set at the start, never null.
        /// </summary>
        public DatiComproprietarioMotoveicolo(string Targa, string Username, string Password, bool pdf = false)
        {
            //Inizializzazione parametri
            foreach (System.Reflection.PropertyInfo prop in GetType().GetProperties())
            {
                // Every public property of this class is a string, so this test matches all of
                // them; starting from "" means callers can read any field without a null check,
                // whichever branch below runs.
                if (prop.PropertyType == typeof(string))
                {
                    prop.SetValue(this, "");
                }

            }

            try
            {
                // ServicePointManager is a static, process-wide setting, so this also fixes TLS
                // 1.2 for every later connection the application opens, not only this proxy.
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12;

                dettaglioMotoveicoloCoClient.dettaglioMotoveicoloComproprietariClient proxy = new dettaglioMotoveicoloCoClient.dettaglioMotoveicoloComproprietariClient();
                try
                {
                    // Headers added to OperationContext.Current apply only to calls made on this
                    // channel while the scope is open, so the service call has to stay inside this
                    // using block.
                    using (new OperationContextScope(proxy.InnerChannel))
                    {
                        //Aggiungo l'header a livello di operation con le credenziali (UserName e Password) necessarie all'autenticazione verso il WS
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        TargaType targaTypeVar = new TargaType();
                        targaTypeVar.numeroTarga = Targa;
                        DettaglioMotoveicoloBaseType dmb = new DettaglioMotoveicoloBaseType();
                        dmb.dettaglioMotoveicoloBaseInput = new DettaglioMotoveicoloBaseInputType();
                        dmb.dettaglioMotoveicoloBaseInput.Item = targaTypeVar;
                        // The login element is sent empty; authentication relies on the header
                        // added above.
                        dmb.login = new LoginType();
                        dmb.pdf = pdf;

                        // The first entry of result.Items is either an ErrorType or the output
                        // data; if it is null, nothing is copied and every field stays "".
                        DettaglioMotoveicoloComproprietariResponseType result = proxy.dettaglioMotoveicoloComproprietari(dmb);

                        // Se il primo elemento di ritorno ha come ultimo nodo "ErrorType" => errore
                        if (result.Items[0] != null)
                        {
                            // NomeNodo keeps the text after the last dot of ToString, which for a
                            // type without an override is its full name; for example
                            // "UranoMCTC.dettaglioMotoveicoloCoClient.ErrorType" gives
                            // "ErrorType".
                            if (NomeNodo(result.Items[0].ToString()) == "ErrorType")
                            {
                                // Only the first code and the first description are kept; any
                                // further entries in the two arrays are ignored.
                                dettaglioMotoveicoloCoClient.ErrorType errore = (ErrorType)result.Items[0];
                                CodiceErrore = errore.codiceErrore[0];
                                DescrizioneErrore = errore.descrizioneErrore[0];
                            }
                            else
                            {
                                // Altrimenti ok
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                // The output has its own Items array: index 0 holds the owner and
                                // vehicle data read next, and index 1 holds the PDF bytes read
                                // further down.
                                dettaglioMotoveicoloCoClient.DettaglioMotoveicoloComproprietariOutputType outputValue = (DettaglioMotoveicoloComproprietariOutputType)result.Items[0];

                                dettaglioMotoveicoloCoClient.DatiMotoveicoloComproprietariOutputType stream = (DatiMotoveicoloComproprietariOutputType)outputValue.Items[0];

                                // The owner is either a natural person or a legal entity; a type
                                // name that matches neither branch leaves all owner fields at "".
                                if (stream.datiProprietario.Item != null)
                                {
                                    //proprietario fisico
                                    if (NomeNodo(stream.datiProprietario.Item.ToString()) == "PersonaFisicaType")
                                    {
                                        dettaglioMotoveicoloCoClient.PersonaFisicaType pf = (PersonaFisicaType)stream.datiProprietario.Item;
                                        Cognome = pf.anagrafica.cognome;
                                        Nome = pf.anagrafica.nome;
                                        // A four-character value is a bare year, so the date is
                                        // set to 1 January of it; for example "1975" becomes
                                        // "01/01/1975". Any other value is converted to a date and
                                        // formatted day/month/year.
                                        if (pf.anagrafica.Item.ToString().Length == 4)
                                        {
                                            DataNascita = "01/01/" + pf.anagrafica.Item.ToString();
                                        }
                                        else
                                        {
                                            DataNascita = Convert.ToDateTime(pf.anagrafica.Item).ToString("dd/MM/yyyy"); ;
                                        }
                                        // Sesso is derived only from a 16-character code; a code
                                        // of any other length leaves it at "".
                                        CodiceFiscale = pf.anagrafica.codiceFiscale;
                                        // In a 16-character codice fiscale, characters 9 and 10
                                        // give the birth day, and women's days are increased by
                                        // 40. For example, "45" means the 5th, female.
                                        if (pf.anagrafica.codiceFiscale.Length == 16)
                                        {
                                            if (pf.anagrafica.codiceFiscale.GiornoNascita() > 40)
                                            {
                                                Sesso = "F";
                                            }
                                            else
                                            {
                                                Sesso = "M";
                                            }
                                        }

                                        // An Italian birthplace fills the municipality and
                                        // province, while a foreign one fills the country code and
                                        // locality. Each branch also clears the fields of the
                                        // other kind, although they already start as "".
                                        if (NomeNodo(pf.anagrafica.luogoNascita.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            dettaglioMotoveicoloCoClient.LuogoItalianoOutputType outputLuogo = (LuogoItalianoOutputType)pf.anagrafica.luogoNascita.Item;
                                            ComuneNascita = outputLuogo.descrizioneComune;
                                            ProvinciaNascita = outputLuogo.siglaProvincia;
                                            StatoNascita = "";
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = "";
                                            CodISTATNascita = "";
                                        }
                                        else if (NomeNodo(pf.anagrafica.luogoNascita.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            dettaglioMotoveicoloCoClient.LuogoEsteroOutputType outputLuogo = (LuogoEsteroOutputType)pf.anagrafica.luogoNascita.Item;
                                            ComuneNascita = "";
                                            ProvinciaNascita = "";
                                            StatoNascita = outputLuogo.codiceInternazionaleEstero;
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = outputLuogo.localitaEstera;
                                            CodISTATNascita = "";
                                        }

                                        DatiResidenzaType residenza = pf.residenza;

                                        // The residence is an XML choice, and ItemsElementName
                                        // tells which kind arrived. In the Italian case the values
                                        // are read by position: province at index 0 and
                                        // municipality at index 1.
                                        if (residenza.ItemsElementName.Contains(ItemsChoiceType.comuneResidenza))
                                        {
                                            ComuneResidenza = (residenza.Items[1]).ToString();
                                            ProvinciaResidenza = (residenza.Items[0]).ToString();
                                            StatoResidenza = "";
                                            CapResidenza = "";
                                            CodiceCatastaleResidenza = "";
                                        }
                                        else if (residenza.ItemsElementName.Contains(ItemsChoiceType.datiResidenzaEstera))
                                        {
                                            // For a foreign residence the place object is at index
                                            // 0; CapResidenza and CodiceCatastaleResidenza keep
                                            // their initial "".
                                            dettaglioMotoveicoloCoClient.LuogoEsteroOutputType outputLuogo = (dettaglioMotoveicoloCoClient.LuogoEsteroOutputType)residenza.Items[0];
                                            LocalitaEsteraResidenza = outputLuogo.localitaEstera;
                                            StatoResidenza = outputLuogo.codiceInternazionaleEstero;
                                        }
                                        IndirizzoResidenza = residenza.indirizzoResidenza;
                                    }
                                    else if (NomeNodo(stream.datiProprietario.Item.ToString()) == "PersonaGiuridicaType")
                                    {
                                        // For a legal entity the company name goes into Cognome
                                        // and Nome stays "". Its Italian or foreign seat fills the
                                        // residence fields, and the birth data and Sesso remain
                                        // empty.
                                        dettaglioMotoveicoloCoClient.PersonaGiuridicaType pg = (PersonaGiuridicaType)stream.datiProprietario.Item;
                                        Cognome = pg.denominazionePersonaGiuridica;
                                        CodiceFiscale = pg.codiceFiscalePartitaIVA;
                                        if (NomeNodo(pg.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            dettaglioMotoveicoloCoClient.LuogoItalianoOutputType outputLuogo = (LuogoItalianoOutputType)pg.Item;
                                            ComuneResidenza = outputLuogo.descrizioneComune;
                                            ProvinciaResidenza = outputLuogo.siglaProvincia;
                                        }
                                        else if (NomeNodo(pg.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            dettaglioMotoveicoloCoClient.LuogoEsteroOutputType outputLuogo = (LuogoEsteroOutputType)pg.Item;
                                            LocalitaEsteraResidenza = outputLuogo.localitaEstera;
                                            StatoResidenza = outputLuogo.codiceInternazionaleEstero;
                                        }
                                        IndirizzoResidenza = pg.indirizzo;
                                    }
                                }

                                // Only the model is taken from the vehicle data, and only when
                                // that element is present.
                                if (stream.datiVeicolo != null)
                                {
                                    Modello = (stream.datiVeicolo).modelloVeicolo;
                                }
                                

                                // The document at index 1 is read only when the caller asked for
                                // it through pdf.
                                if (pdf)
                                {
                                    if (outputValue.Items[1] != null)
                                    {
                                        PDF_Base64 = Convert.ToBase64String((byte[])outputValue.Items[1]);
                                        // CreateDirectory does nothing when the folder already
                                        // exists, so it can run on every lookup.
                                        System.IO.Directory.CreateDirectory(Application.StartupPath + "/PDF_VISURE");
                                        // The random GUID in the file name keeps repeated lookups
                                        // of the same plate from overwriting each other's files.
                                        System.IO.File.WriteAllBytes(Application.StartupPath + "/PDF_VISURE/" + Targa + "_" + Guid.NewGuid().ToString() + ".pdf", (byte[])outputValue.Items[1]);
                                    }
                                }
                            }
                        }
                    }
                }
                finally
                {
                    // Runs after the call whether it succeeded or threw, so once the proxy exists
                    // it reaches Chiudi on every path.
                    proxy.Chiudi();
                }
            }
            catch (Exception ex)
            {

                // The message and the stack trace are logged in one entry before the exception
                // leaves the constructor.
                Serilog.Log.Error(ex.Message + "\n\n" + ex.StackTrace);

                // A bare throw keeps the original stack trace; since it escapes the constructor,
                // the caller gets no object at all.
                throw;
            }

        }

        /// <summary>
        /// Split always returns at least one element, so Last never fails: a string without dots
        /// comes back unchanged and an empty string gives "".
        /// </summary>
        private string NomeNodo(string str)
        {
            return str.Split('.').Last().ToString();
        }
    }
}
