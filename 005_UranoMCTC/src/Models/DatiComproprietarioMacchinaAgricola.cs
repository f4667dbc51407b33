/*
 * Looks up the co-owner record of a farm machine by its plate through a SOAP client and copies the
 * reply into flat string properties. The constructor does the whole lookup: it blanks every string
 * property, sends one authenticated request, and then fills in either the error code and
 * description or the owner's details. Owner details cover a natural person or a legal entity, plus
 * birth place, residence, the vehicle model and, on request, the PDF. Which branch runs depends on
 * NomeNodo, which reduces the runtime type name of each reply item to its last dotted segment. Any
 * exception is logged with its stack trace and rethrown, so the caller never gets a half-built
 * object.
 */
namespace UranoMCTC.Models
{
    using System;
    using System.Linq;
    using System.Net;
    using System.ServiceModel;
    using System.Windows.Forms;
    using UranoMCTC.dettaglioMacchinaAgricolaClient;

    /// <summary>
    /// Defines the <see cref="DatiComproprietarioMacchinaAgricola" />.
    /// </summary>
    internal class DatiComproprietarioMacchinaAgricola
    {
        /// <summary>
        /// Gets or sets the Cognome.
        /// </summary>
        public string Cognome { get; set; }

        /// <summary>
        /// Gets or sets the Nome.
        /// </summary>
        public string Nome { get; set; }

        /// <summary>
        /// Gets or sets the Sesso.
        /// </summary>
        public string Sesso { get; set; }

        /// <summary>
        /// Gets or sets the DataNascita.
        /// </summary>
        public string DataNascita { get; set; }

        /// <summary>
        /// Gets or sets the ComuneNascita.
        /// </summary>
        public string ComuneNascita { get; set; }

        /// <summary>
        /// Gets or sets the ProvinciaNascita.
        /// </summary>
        public string ProvinciaNascita { get; set; }

        /// <summary>
        /// Gets or sets the StatoNascita.
        /// </summary>
        public string StatoNascita { get; set; }

        /// <summary>
        /// Gets or sets the CAPNascita.
        /// </summary>
        public string CAPNascita { get; set; }

        /// <summary>
        /// Gets or sets the CodiceCatastaleNascita.
        /// </summary>
        public string CodiceCatastaleNascita { get; set; }

        /// <summary>
        /// Gets or sets the LocalitaEsteraNascita.
        /// </summary>
        public string LocalitaEsteraNascita { get; set; }

        /// <summary>
        /// Gets or sets the CodISTATNascita.
        /// </summary>
        public string CodISTATNascita { get; set; }

        /// <summary>
        /// Gets or sets the CodiceFiscale.
        /// </summary>
        public string CodiceFiscale { get; set; }

        /// <summary>
        /// Gets or sets the ComuneResidenza.
        /// </summary>
        public string ComuneResidenza { get; set; }

        /// <summary>
        /// Gets or sets the ProvinciaResidenza.
        /// </summary>
        public string ProvinciaResidenza { get; set; }

        /// <summary>
        /// Gets or sets the StatoResidenza.
        /// </summary>
        public string StatoResidenza { get; set; }

        /// <summary>
        /// Gets or sets the CapResidenza.
        /// </summary>
        public string CapResidenza { get; set; }

        /// <summary>
        /// Gets or sets the CodiceCatastaleResidenza.
        /// </summary>
        public string CodiceCatastaleResidenza { get; set; }

        /// <summary>
        /// Gets or sets the LocalitaEsteraResidenza.
        /// </summary>
        public string LocalitaEsteraResidenza { get; set; }

        /// <summary>
        /// Gets or sets the CodISTATResidenza.
        /// </summary>
        public string CodISTATResidenza { get; set; }

        /// <summary>
        /// Gets or sets the IndirizzoResidenza.
        /// </summary>
        public string IndirizzoResidenza { get; set; }

        /// <summary>
        /// Gets or sets the Marca.
        /// </summary>
        public string Marca { get; set; }

        /// <summary>
        /// Gets or sets the Modello.
        /// </summary>
        public string Modello { get; set; }

        /// <summary>
        /// Gets or sets the CodiceErrore.
        /// </summary>
        public string CodiceErrore { get; set; }

        /// <summary>
        /// Gets or sets the DescrizioneErrore.
        /// </summary>
        public string DescrizioneErrore { get; set; }

        /// <summary>
        /// Gets or sets the PDF_Base64.
        /// </summary>
        public string PDF_Base64 { get; set; }

        /// <summary>
        /// Initializes a new instance of the <see cref="DatiComproprietarioMacchinaAgricola"/> class.
        /// </summary>
        /// <param name="Targa">The Targa<see cref="string" />.</param>
        /// <param name="Username">The Username.</param>
        /// <param name="Password">The Password.</param>
        public DatiComproprietarioMacchinaAgricola(string Targa, string Username, string Password, bool pdf = false)
        {
            // Metto tutte le proprietà stringa a vuoto
            foreach (var prop in GetType().GetProperties())
                if (prop.PropertyType == typeof(string))
                    prop.SetValue(this, "");

            // The outer try also covers client creation and the TLS setting, so failures there are
            // logged and rethrown the same way as failures from the service call.
            try
            {
                // Imposto TSLv1.2
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

                // The channel is closed when the block ends, whether the call succeeded or threw,
                // and aborted instead if it faulted.
                var client = new dettaglioMacchinaAgricolaComproprietariClient();
                // This finally block runs whether the request returned, failed or threw in the
                // reply mapping, so Chiudi runs once on every path.
                try
                {
                    // The scope makes the header added below apply to the outgoing message of the
                    // call made inside it, so it must be added before
                    // dettaglioMacchinaAgricolaComproprietari is called.
                    using (new OperationContextScope(client.InnerChannel))
                    {
                        // The header built from Username and Password carries the credentials,
                        // while the body's login element is sent as a new LoginType with nothing
                        // assigned.
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        var t = new TargaType();
                        // The plate is passed exactly as given, with no trimming or case change.
                        t.numeroTarga = Targa;

                        TipoVeicoloTargaType ve = new TipoVeicoloTargaType();
                        ve.targa = t;
                        // The vehicle type is sent as the fixed code "S" on every request.
                        ve.tipoVeicolo = "S";

                        DettaglioMacchinaAgricolaBaseType vi = new DettaglioMacchinaAgricolaBaseType();
                        vi.dettaglioMacchinaAgricolaBaseInput = new DettaglioMacchinaAgricolaBaseInputType();
                        // The plate and type wrapper fills the input's Item choice, and the base
                        // input is created fresh on each request.
                        vi.dettaglioMacchinaAgricolaBaseInput.Item = ve;
                        vi.login = new LoginType();

                        // The pdf flag goes to the service here and is used again below to decide
                        // whether the returned bytes are read and saved.
                        vi.pdf = pdf;

                        var response = client.dettaglioMacchinaAgricolaComproprietari(vi);

                        // Only the first reply item is examined. When it is null, no branch runs
                        // and every property keeps the empty string set by the reflection loop.
                        if (response.Items[0] != null)
                        {
                            // With the default ToString, an item prints its full type name, so
                            // NomeNodo turns "UranoMCTC.dettaglioMacchinaAgricolaClient.ErrorType"
                            // into "ErrorType".
                            if (NomeNodo(response.Items[0].ToString()) == "ErrorType")
                            {
                                ErrorType responseErr = (ErrorType)response.Items[0];

                                // Only the first entry of each error array is kept, even if the
                                // service returns several.
                                CodiceErrore = responseErr.codiceErrore[0];
                                DescrizioneErrore = responseErr.descrizioneErrore[0];
                            }
                            else
                            {
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                // These casts assume the non-error item and its first inner item
                                // have exactly these types. Any other type throws
                                // InvalidCastException, which is logged and rethrown.
                                DettaglioMacchinaAgricolaComproprietariOutputType resp = (DettaglioMacchinaAgricolaComproprietariOutputType)response.Items[0];

                                DatiMacchinaAgricolaComproprietariOutputType datiResp = (DatiMacchinaAgricolaComproprietariOutputType)resp.Items[0];

                                // When the owner item is null, the owner fields stay empty, but
                                // the model and PDF are still read below.
                                if (datiResp.datiProprietario.Item != null)
                                {
                                    if (NomeNodo(datiResp.datiProprietario.Item.ToString()) == "PersonaFisicaType")
                                    {
                                        PersonaFisicaType item = (PersonaFisicaType)datiResp.datiProprietario.Item;

                                        Cognome = item.anagrafica.cognome;
                                        Nome = item.anagrafica.nome;
                                        // A four-character value is treated as a bare year, so
                                        // "1975" becomes "01/01/1975". Anything else is converted
                                        // to a date and formatted, so 3 March 1980 becomes
                                        // "03/03/1980".
                                        if (item.anagrafica.Item.ToString().Length == 4)
                                        {
                                            DataNascita = "01/01/" + item.anagrafica.Item.ToString();
                                        }
                                        else
                                        {
                                            DataNascita = Convert.ToDateTime(item.anagrafica.Item).ToString("dd/MM/yyyy");
                                        }

                                        CodiceFiscale = item.anagrafica.codiceFiscale;
                                        // In the Italian fiscal code, the birth day is stored plus
                                        // 40 for women. The result of GiornoNascita above 40
                                        // therefore gives "F", and 40 or less gives "M". Codes
                                        // that are not 16 characters long, such as a company
                                        // number, leave Sesso empty.
                                        if (item.anagrafica.codiceFiscale.Length == 16)
                                        {
                                            if (item.anagrafica.codiceFiscale.GiornoNascita() > 40)
                                            {
                                                Sesso = "F";
                                            }
                                            else
                                            {
                                                Sesso = "M";
                                            }
                                        }

                                        // If the birth place is neither the Italian nor the
                                        // foreign type, neither branch runs and the birth fields
                                        // stay empty.
                                        if (NomeNodo(item.anagrafica.luogoNascita.Item.ToString()) == "LuogoItalianoOutputType") //Luogo Italiano
                                        {
                                            LuogoItalianoOutputType ln = (LuogoItalianoOutputType)item.anagrafica.luogoNascita.Item;
                                            ComuneNascita = ln.descrizioneComune;
                                            ProvinciaNascita = ln.siglaProvincia;
                                            StatoNascita = "";
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = "";
                                            CodISTATNascita = "";
                                        }
                                        else if (NomeNodo(item.anagrafica.luogoNascita.Item.ToString()) == "LuogoEsteroOutputType") //Luogo Estero
                                        {
                                            LuogoEsteroOutputType ln = (LuogoEsteroOutputType)item.anagrafica.luogoNascita.Item;
                                            ComuneNascita = "";
                                            ProvinciaNascita = "";
                                            StatoNascita = ln.codiceInternazionaleEstero;
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = ln.localitaEstera;
                                            CodISTATNascita = "";
                                        }

                                        DatiResidenzaType a = item.residenza;

                                        // The residence branch is chosen by which element name
                                        // appears in ItemsElementName. The values themselves are
                                        // read by position: in the Italian case, Items[1] is the
                                        // comune and Items[0] is the province.
                                        if (a.ItemsElementName.Contains(ItemsChoiceType.comuneResidenza))
                                        {
                                            ComuneResidenza = a.Items[1].ToString();
                                            ProvinciaResidenza = a.Items[0].ToString();
                                            StatoResidenza = "";
                                            CapResidenza = "";
                                            CodiceCatastaleResidenza = "";
                                        }
                                        else if (a.ItemsElementName.Contains(ItemsChoiceType.datiResidenzaEstera))
                                        {
                                            // For a foreign residence, the first item must be a
                                            // LuogoEsteroOutputType. The Italian residence fields
                                            // are not reset here, but they are still empty from
                                            // the initial loop.
                                            LuogoEsteroOutputType lu = (LuogoEsteroOutputType)a.Items[0];
                                            LocalitaEsteraResidenza = lu.localitaEstera;
                                            StatoResidenza = lu.codiceInternazionaleEstero;
                                        }

                                        // The street address is copied whichever residence branch
                                        // ran, including when neither matched.
                                        IndirizzoResidenza = a.indirizzoResidenza;
                                    }
                                    else if (NomeNodo(datiResp.datiProprietario.Item.ToString()) == "PersonaGiuridicaType")
                                    {
                                        PersonaGiuridicaType item = (PersonaGiuridicaType)datiResp.datiProprietario.Item;

                                        // A legal entity has no first name, so its denomination
                                        // goes into Cognome, Nome stays empty, and Sesso and the
                                        // birth fields are never set.
                                        Cognome = item.denominazionePersonaGiuridica;
                                        CodiceFiscale = item.codiceFiscalePartitaIVA;

                                        // The entity's seat fills the residence fields, using the
                                        // same Italian or foreign type check as the natural
                                        // person's birth place.
                                        if (NomeNodo(item.Item.ToString()) == "LuogoItalianoOutputType") //Luogo Italiano
                                        {
                                            LuogoItalianoOutputType l = (LuogoItalianoOutputType)item.Item;
                                            ComuneResidenza = l.descrizioneComune;
                                            ProvinciaResidenza = l.siglaProvincia;
                                        }
                                        else if (NomeNodo(item.Item.ToString()) == "LuogoEsteroOutputType") //Luogo Estero
                                        {
                                            LuogoEsteroOutputType l = (LuogoEsteroOutputType)item.Item;
                                            LocalitaEsteraResidenza = l.localitaEstera;
                                            StatoResidenza = l.codiceInternazionaleEstero;
                                        }

                                        IndirizzoResidenza = item.indirizzo;
                                    }
                                }

                                if (datiResp.datiVeicolo != null)
                                {
                                    // Only the model is taken from the vehicle data.
                                    Modello = datiResp.datiVeicolo.modelloVeicolo;
                                }

                                // Because && short-circuits, resp.Items[1] is read only when a PDF
                                // was requested.
                                if (pdf && resp.Items[1] != null)
                                {
                                    // The same bytes are kept twice: in memory as Base64 for the
                                    // caller, and on disk below.
                                    PDF_Base64 = Convert.ToBase64String((byte[])resp.Items[1]);

                                    // CreateDirectory does nothing when the folder already exists,
                                    // so this is safe to run on every request.
                                    System.IO.Directory.CreateDirectory(Application.StartupPath + "/PDF_VISURE");

                                    // Adding a new GUID after the plate gives each saved file a
                                    // unique name, so repeated lookups of the same plate never
                                    // overwrite each other, for example "AB123CD_<guid>.pdf".
                                    System.IO.File.WriteAllBytes(Application.StartupPath + "/PDF_VISURE/" + Targa + "_" + Guid.NewGuid().ToString() + ".pdf", (byte[])resp.Items[1]);
                                }
                            }
                        }
                    }
                }
                finally
                {
                    client.Chiudi();
                }
            }
            catch (Exception ex)
            {
                // The message and stack trace are joined with a blank line into one log entry. The
                // bare throw then keeps the original stack trace for the caller.
                Serilog.Log.Error(ex.Message + "\n\n" + ex.StackTrace);
                throw;
            }
        }

        /// <summary>
        /// The NomeNodo.
        /// </summary>
        /// <param name="str">The str<see cref="string"/>.</param>
        /// <returns>The <see cref="string"/>.</returns>
        private string NomeNodo(string str)
        {
            // Returns the text after the last dot: "A.B.PersonaFisicaType" gives
            // "PersonaFisicaType", and a string with no dot comes back unchanged.
            return str.Split('.').Last().ToString();
        }
    }
}
