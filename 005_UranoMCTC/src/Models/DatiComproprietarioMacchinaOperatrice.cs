namespace UranoMCTC.Models
{
    using System;
    using System.Linq;
    using System.Net;
    using System.ServiceModel;
    using UranoMCTC.dettaglioMacchina_OperatriceClient;

    /// <summary>
    /// Defines the <see cref="DatiComproprietarioMacchinaOperatrice" />.
    /// </summary>
    internal class DatiComproprietarioMacchinaOperatrice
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
        /// Initializes a new instance of the <see cref="DatiComproprietarioMacchinaOperatrice"/> class.
        /// </summary>
        /// <param name="Targa">The Targa<see cref="string" />.</param>
        /// <param name="Username">The Username.</param>
        /// <param name="Password">The Password.</param>
        public DatiComproprietarioMacchinaOperatrice(string Targa, string Username, string Password)
        {
            // Metto tutte le proprietà stringa a vuoto
            foreach (var prop in GetType().GetProperties())
                if (prop.PropertyType == typeof(string))
                    prop.SetValue(this, "");

            // Every exception is logged and rethrown. The caller gets no partially filled instance
            // and must handle the failure itself.
            try
            {
                // Imposto TSLv1.2
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

                // The channel is closed when the block ends, whether the call succeeded or threw,
                // and aborted instead if it faulted.
                var client = new dettaglioMacchinaOperatriceClient();
                try
                {
                    // The security header added below is attached only to calls issued while this
                    // scope is active, so the request must be made inside it.
                    using (new OperationContextScope(client.InnerChannel))
                    {
                        // Username and password go in a SOAP header. The LoginType element in the
                        // body is left empty.
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        var t = new TargaType();
                        t.numeroTarga = Targa;

                        TipoTargaVeicoloMacchinaOperatriceType m = new TipoTargaVeicoloMacchinaOperatriceType();
                        m.targaVeicolo = t;
                        // The request always asks for self-propelled operating machines,
                        // regardless of the plate given.
                        m.tipoVeicolo = MacchinaOperatriceType.MACCHINEOPERATRICISEMOVENTI;

                        DettaglioMacchinaOperatriceInputType vi = new DettaglioMacchinaOperatriceInputType();
                        vi.Item = m;
                        vi.login = new LoginType();

                        // The PDF report is never requested for this vehicle kind, so PDF_Base64
                        // always stays empty.
                        vi.pdf = false;

                        var response = client.dettaglioMacchinaOperatrice(vi);

                        // The first response item is either an ErrorType or the detail output.
                        if (response.Items[0] != null)
                        {
                            // Types are matched by their short class name from NomeNodo. Renaming
                            // a proxy class silently changes which branch runs.
                            if (NomeNodo(response.Items[0].ToString()) == "ErrorType")
                            {
                                ErrorType responseErr = (ErrorType)response.Items[0];

                                // Only the first error code and description are kept.
                                CodiceErrore = responseErr.codiceErrore[0];
                                DescrizioneErrore = responseErr.descrizioneErrore[0];
                            }
                            else
                            {
                                // Clearing these lets an empty CodiceErrore signal a successful
                                // lookup to callers.
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                // Unlike the agricultural lookup, the owner and machine data sit
                                // directly in this first item, with no nested data node.
                                DettaglioMacchinaOperatriceBaseOutput resp = (DettaglioMacchinaOperatriceBaseOutput)response.Items[0];

                                // Only natural-person and legal-entity owners are mapped. Anything
                                // else leaves the owner fields empty.
                                if (resp.datiProprietario.Item != null)
                                {
                                    if (NomeNodo(resp.datiProprietario.Item.ToString()) == "PersonaFisicaType")
                                    {
                                        PersonaFisicaType item = (PersonaFisicaType)resp.datiProprietario.Item;

                                        Cognome = item.anagrafica.cognome;
                                        Nome = item.anagrafica.nome;
                                        // When only a birth year is given, for example "1980", the
                                        // date is stored as "01/01/1980". Otherwise it is
                                        // formatted as dd/MM/yyyy.
                                        if (item.anagrafica.Item.ToString().Length == 4)
                                        {
                                            DataNascita = "01/01/" + item.anagrafica.Item.ToString();
                                        }
                                        else
                                        {
                                            DataNascita = Convert.ToDateTime(item.anagrafica.Item).ToString("dd/MM/yyyy");
                                        }

                                        CodiceFiscale = item.anagrafica.codiceFiscale;
                                        // Sex can be derived only from a 16-character personal tax
                                        // code. Otherwise Sesso stays empty.
                                        if (item.anagrafica.codiceFiscale.Length == 16)
                                        {
                                            // Positions 10-11 hold the birth day, raised by 40 for
                                            // women. For example, "52" gives F (day 12) and "07"
                                            // gives M.
                                            if (item.anagrafica.codiceFiscale.GiornoNascita() > 40)
                                            {
                                                Sesso = "F";
                                            }
                                            else
                                            {
                                                Sesso = "M";
                                            }
                                        }

                                        // Italian and foreign birthplaces fill disjoint fields,
                                        // and the fields of the other kind are reset to empty.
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

                                        // The residence is an XML choice, and ItemsElementName
                                        // shows which alternative the service sent.
                                        if (a.ItemsElementName.Contains(ItemsChoiceType.comuneResidenza))
                                        {
                                            // This depends on the province coming first and the
                                            // comune second in Items.
                                            ComuneResidenza = a.Items[1].ToString();
                                            ProvinciaResidenza = a.Items[0].ToString();
                                            StatoResidenza = "";
                                            CapResidenza = "";
                                            CodiceCatastaleResidenza = "";
                                        }
                                        else if (a.ItemsElementName.Contains(ItemsChoiceType.datiResidenzaEstera))
                                        {
                                            // For a foreign residence, the first item holds the
                                            // foreign place with locality and international state
                                            // code.
                                            LuogoEsteroOutputType lu = (LuogoEsteroOutputType)a.Items[0];
                                            LocalitaEsteraResidenza = lu.localitaEstera;
                                            StatoResidenza = lu.codiceInternazionaleEstero;
                                        }

                                        // The street address is copied whichever kind of residence
                                        // was sent.
                                        IndirizzoResidenza = a.indirizzoResidenza;
                                    }
                                    else if (NomeNodo(resp.datiProprietario.Item.ToString()) == "PersonaGiuridicaType")
                                    {
                                        PersonaGiuridicaType item = (PersonaGiuridicaType)resp.datiProprietario.Item;

                                        // The company name goes into Cognome. Nome and Sesso stay
                                        // empty for legal entities.
                                        Cognome = item.denominazionePersonaGiuridica;
                                        CodiceFiscale = item.codiceFiscalePartitaIVA;

                                        // A company's seat fills the residence fields, Italian or
                                        // foreign.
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

                                // Only the machine's type description is copied into Modello.
                                // Marca is never filled.
                                if (resp.macchinaOperatrice != null)
                                {
                                    Modello = resp.macchinaOperatrice.tipoVeicolo;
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
            // The last dot-separated part of the full type name is the class name, for example
            // "Ns.PersonaFisicaType" gives "PersonaFisicaType".
            return str.Split('.').Last().ToString();
        }
    }
}
