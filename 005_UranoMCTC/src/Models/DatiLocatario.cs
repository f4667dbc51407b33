/*
 * Looks up a leased car by plate number through a SOAP client and flattens the reply into string
 * properties describing the lessee. All the work happens in the constructor. It first resets every
 * string property to empty, sets TLS 1.2 and attaches a security header carrying the credentials.
 * It then sends the plate and either copies the service error or reads the first lessee record,
 * branching on whether it is a natural or a legal person and whether each place is Italian or
 * foreign. NomeNodo reduces a response object's ToString to a short type name for those branches,
 * and any exception is logged, leaving the properties as filled so far.
 */
using Serilog;
using System;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Reflection;
using System.ServiceModel;
using UranoMCTC.dettaglioAutoveicoloLocatarioClient;

namespace UranoMCTC.Models
{
    /// <summary>
    /// Every property is a string and holds "" after the constructor's reset; the reply lands in
    /// them, and CodiceErrore and DescrizioneErrore hold the service's error when it returns one.
    /// </summary>
    class DatiLocatario
    {
        /// <summary>
        /// For a legal person this holds the company name, and Nome stays empty.
        /// </summary>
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
        /// <summary>
        /// Holds the personal fiscal code for a natural person, or the fiscal code or VAT number
        /// for a legal person.
        /// </summary>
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
        public string CodiceErrore { get; set; }
        public string DescrizioneErrore { get; set; }

        // ServiceReference per WebService Locatari
        public DatiLocatario(string Targa, string Username, string Password)
        {
            //Pulizia campi
            foreach (PropertyInfo pInfo in this.GetType().GetProperties())
            {
                // Reflection reaches every public string property, so one added later is reset
                // too; this runs before the try, so the fields are empty strings rather than null
                // even when the lookup fails.
                if (pInfo.PropertyType == typeof(System.String))
                {
                    pInfo.SetValue(this, "");
                }
            }


            // Exceptions raised anywhere inside this try, including creating the client and
            // calling Chiudi, are caught below and do not leave the constructor.
            try
            {
                ///Accesso WebService
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

            // The client is built before the inner try so the finally always has it to close; the
            // TLS setting above is process-wide and applies to every later connection in the
            // application.
            dettaglioAutoveicoloLocatoClient dettaglioVeicoloLocato = new dettaglioAutoveicoloLocatoClient();
            try
            {
                // OperationContextScope makes OperationContext.Current refer to this client's
                // channel, so the header added next travels with the call made inside this using
                // block; the call has to stay inside it.
                using (new OperationContextScope(dettaglioVeicoloLocato.InnerChannel))
                {
                    // The credentials are sent in this SOAP header, which is why the login element
                    // of the request is left empty.
                    OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                    // The plate goes into a TargaType, set as the choice Item of the input, which
                    // is then wrapped in the request together with the login.
                    TargaType targaType = new TargaType();
                    targaType.numeroTarga = Targa;

                    DettaglioAutoveicoloLocatoType dettaglioAutoveicoloLocatoType = new DettaglioAutoveicoloLocatoType();
                    DettaglioAutoveicoloLocatoInputType dettaglioAutoveicoloLocatoInputType = new DettaglioAutoveicoloLocatoInputType();

                    dettaglioAutoveicoloLocatoInputType.Item = targaType;
                    dettaglioAutoveicoloLocatoType.login = new LoginType() { };
                    dettaglioAutoveicoloLocatoType.dettaglioAutoveicoloLocatoInput = dettaglioAutoveicoloLocatoInputType;

                    // A single synchronous call; a fault or network error throws here and is
                    // logged by the outer catch.
                    DettaglioAutoveicoloLocatoResponseType risposta = dettaglioVeicoloLocato.dettaglioAutoveicoloLocato(dettaglioAutoveicoloLocatoType);



                    ///Lettura Risposta
                    if (risposta.Items[0] != null)
                        {
                            // The first item decides the outcome: for ErrorType only the first
                            // code and first description are kept, otherwise the lessee data is
                            // read.
                            if (NomeNodo(risposta.Items[0].ToString()) == "ErrorType")
                            {
                                ErrorType ErroreRisposta = (ErrorType)risposta.Items[0];
                                CodiceErrore = ErroreRisposta.codiceErrore[0];
                                DescrizioneErrore = ErroreRisposta.descrizioneErrore[0];
                            }
                            else
                            {
                                //Pulizia campi
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                // The lessee list is taken from position 4 of the response items,
                                // and only its first entry is read.
                                DatiProprietarioVeicoloLocatoType datiProprietario
                                    = ((ListaLocatariType)risposta.Items[4]).locatari[0].locatari;

                                if (datiProprietario.Item != null)
                                {
                                    // The owner is a choice between a natural and a legal person,
                                    // told apart by the short type name; any other type leaves the
                                    // personal fields empty.
                                    if (NomeNodo(datiProprietario.Item.ToString()) == "PersonaFisicaVeicoloLocatoType")
                                    {
                                        PersonaFisicaVeicoloLocatoType datapersonafisica = (PersonaFisicaVeicoloLocatoType)datiProprietario.Item;

                                        Cognome = datapersonafisica.anagrafica.cognome;
                                        Nome = datapersonafisica.anagrafica.nome;

                                        // A 4-character value is taken as a year alone, so "1975"
                                        // becomes "01/01/1975"; anything else goes through
                                        // Convert.ToDateTime and is written as dd/MM/yyyy, so 3
                                        // March 1980 gives "03/03/1980".
                                        if(datapersonafisica.anagrafica.Item.ToString().Length == 4)
                                        {
                                            DataNascita = "01/01/" + datapersonafisica.anagrafica.Item.ToString();
                                        }
                                        else
                                        {
                                            DataNascita = Convert.ToDateTime(datapersonafisica.anagrafica.Item).ToString("dd/MM/yyyy");
                                        }

                                        CodiceFiscale = datapersonafisica.anagrafica.codiceFiscale;
                                        // Sex is derived only for a 16-character fiscal code;
                                        // positions 9-10 hold the birth day, which is above 40 for
                                        // women, so "45" gives F and "12" gives M. A shorter code
                                        // leaves Sesso empty.
                                        if (datapersonafisica.anagrafica.codiceFiscale.Length == 16)
                                        {
                                            if (datapersonafisica.anagrafica.codiceFiscale.GiornoNascita() > 40)
                                            {
                                                Sesso = "F";
                                            }
                                            else
                                            {
                                                Sesso = "M";
                                            }
                                        }

                                        // An Italian birthplace gives town and province and
                                        // empties the foreign fields; a foreign one gives the
                                        // international country code and locality and empties the
                                        // Italian ones. A place of neither type leaves all
                                        // birthplace fields empty from the reset.
                                        if (NomeNodo(datapersonafisica.anagrafica.luogoNascita.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            LuogoItalianoOutputType luogoItalianoOutputType = (LuogoItalianoOutputType)datapersonafisica.anagrafica.luogoNascita.Item;

                                            ComuneNascita = luogoItalianoOutputType.descrizioneComune;
                                            ProvinciaNascita = luogoItalianoOutputType.siglaProvincia;

                                            StatoNascita = "";
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = "";
                                            CodISTATNascita = "";

                                        }
                                        else if (NomeNodo(datapersonafisica.anagrafica.luogoNascita.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            LuogoEsteroOutputType luogoEsteroOutputType = (LuogoEsteroOutputType)datapersonafisica.anagrafica.luogoNascita.Item;

                                            ComuneNascita = "";
                                            ProvinciaNascita = "";
                                            StatoNascita = luogoEsteroOutputType.codiceInternazionaleEstero;
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = luogoEsteroOutputType.localitaEstera;
                                            CodISTATNascita = "";
                                        }

                                        // Residence items are read by position, in the order the service
                                        // sends them: the province at 0 and the town at 1, or the foreign
                                        // place alone at 0.
                                        if (datapersonafisica.ItemsElementName.Contains(ItemsChoiceType.comuneResidenza))
                                        {
                                            ComuneResidenza = datapersonafisica.Items[1].ToString();
                                            ProvinciaResidenza = datapersonafisica.Items[0].ToString();

                                            StatoResidenza = "";
                                            CapResidenza = "";
                                            CodiceCatastaleResidenza = "";

                                        }
                                        else if (datapersonafisica.ItemsElementName.Contains(ItemsChoiceType.datiResidenzaEstera))
                                        {
                                            LuogoEsteroOutputType residenzaEstero = (LuogoEsteroOutputType)datapersonafisica.Items[0];

                                            LocalitaEsteraResidenza = residenzaEstero.localitaEstera;
                                            StatoResidenza = residenzaEstero.codiceInternazionaleEstero;
                                        }

                                        // The street address is copied whichever residence branch
                                        // ran, or none.
                                        IndirizzoResidenza = datapersonafisica.indirizzoResidenza;
                                    }
                                    else if (NomeNodo(datiProprietario.Item.ToString()) == "PersonaGiuridicaVeicoloLocatoType")
                                    {
                                        // For a company Sesso and the birth fields stay empty;
                                        // only name, code, place and address are filled.
                                        PersonaGiuridicaVeicoloLocatoType datapersonaGiuridica = (PersonaGiuridicaVeicoloLocatoType)datiProprietario.Item;

                                        Cognome = datapersonaGiuridica.denominazionePersonaGiuridica;
                                        CodiceFiscale = datapersonaGiuridica.codiceFiscalePartitaIVA;


                                        // The company's registered place is mapped onto the
                                        // residence fields: Italian town and province, or foreign
                                        // locality and country code.
                                        if (NomeNodo(datapersonaGiuridica.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            LuogoItalianoOutputType luogoItalianoOutputType = (LuogoItalianoOutputType)datapersonaGiuridica.Item;

                                            ComuneResidenza = luogoItalianoOutputType.descrizioneComune;
                                            ProvinciaResidenza = luogoItalianoOutputType.siglaProvincia;

                                        }
                                        else if (NomeNodo(datapersonaGiuridica.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            LuogoEsteroOutputType luogoEsteroOutputType = (LuogoEsteroOutputType)datapersonaGiuridica.Item;

                                            LocalitaEsteraResidenza = luogoEsteroOutputType.localitaEstera;
                                            StatoResidenza = luogoEsteroOutputType.codiceInternazionaleEstero;
                                        }

                                        IndirizzoResidenza = datapersonaGiuridica.indirizzo;
                                    }
                                }
                            }
                        }

                }
            }
            finally
            {
                // Runs whether the call returned or threw, so Chiudi is called on the client in
                // both cases, before the outer catch logs any error.
                dettaglioVeicoloLocato.Chiudi();
            }
            }
            catch (Exception exception)
            {
                // Message and stack trace go to Serilog's static logger; the object is still
                // returned to the caller, holding whatever was set before the failure.
                Log.Error(exception.Message + "\n\n" + exception.StackTrace);
            }
        }
        /// <summary>
        /// Returns the text after the last dot; for a generated type that keeps the default
        /// ToString this is the class name without namespace, so "A.B.ErrorType" gives "ErrorType".
        /// A string with no dot comes back whole.
        /// </summary>
        private string NomeNodo(string str)
        {
            string[] words = str.Split('.');
            return words.Last().ToString();
        }
    }
}
