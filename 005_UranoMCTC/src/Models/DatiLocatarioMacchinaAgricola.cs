/*
 * Looks up, by plate number, the holder data for a leased agricultural machine through a SOAP
 * client, and stores the result in flat string properties that are filled during construction. The
 * constructor first blanks every string property. It then sets TLS, attaches a credential header
 * to the call scope, sends one request and maps the response. An error node fills CodiceErrore and
 * DescrizioneErrore. Otherwise the holder is read as either a natural person (name, birth date and
 * place, sex, residence) or a legal person (name, tax code, registered office). Any exception is
 * logged and swallowed, so the caller gets an object holding whatever was set before the failure.
 */
using System;
using System.Linq;
using System.Net;
using System.Net.Security;
using System.Reflection;
using System.ServiceModel;
using UranoMCTC.dettaglioMacchinaAgricolaLocatarioClient;

namespace UranoMCTC.Models
{
    class DatiLocatarioMacchinaAgricola
    {
        #region Properties

        /// <summary>
        /// For a legal person this holds the company name, and Nome stays "".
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
        /// Empty after a successful lookup or when no response item came back; otherwise it holds
        /// only the first code from the service's error array.
        /// </summary>
        public string CodiceErrore { get; set; }

        public string DescrizioneErrore { get; set; }

        #endregion

        #region Costruttore

        /// <summary>
        /// All the work, including one network call, happens here. Targa is sent as the plate
        /// number, and Username and Password go only into the SecurityHeader.
        /// </summary>
        public DatiLocatarioMacchinaAgricola(string Targa, string Username, string Password)
        {
            #region Pulizia dati

            // Sets every public string property to "" by reflection. Fields that the taken branch
            // never touches then read as empty rather than null, for example Nome for a legal
            // person, or every field after an early exception.
            foreach (PropertyInfo propertyInfo in GetType().GetProperties())
            {
                if (propertyInfo.PropertyType == typeof(string))
                {
                    propertyInfo.SetValue(this, "");
                }
            }

            #endregion

            try
            {
                #region Imposto oggetti

                // This is a static, process-wide setting: it limits every
                // ServicePointManager-based connection in the process to TLS 1.2, not only this
                // client.
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

                // The handler accepts the server certificate only when standard validation reports
                // no policy errors. It is attached to a static event, so it outlives this
                // instance.
                ServicePointManager.ServerCertificateValidationCallback +=
                    (sender, certificate, chain, sslPolicyErrors) => sslPolicyErrors == SslPolicyErrors.None;

                dettaglioMacchinaAgricolaLocataClient client = new dettaglioMacchinaAgricolaLocataClient();
                try
                {
                    #region Intestazione credenziali

                    // Headers added to OperationContext.Current apply only to calls made while
                    // this scope is open. The header must be added and the service call made
                    // inside this using block, or the request goes out without it.
                    using (new OperationContextScope(client.InnerChannel))
                    {
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        #region Creo e valorizzo oggetto

                        TargaType targaType = new TargaType();
                        targaType.numeroTarga = Targa;

                        // The plate is nested as TargaType inside the input's Item, and the input
                        // goes inside the request. login is an empty LoginType, so the credentials
                        // reach the service only through the SecurityHeader.
                        dettaglioMacchinaAgricolaLocatarioClient.DettaglioMacchinaAgricolaLocataType request = new dettaglioMacchinaAgricolaLocatarioClient.DettaglioMacchinaAgricolaLocataType();

						DettaglioMacchinaAgricolaLocataInputType dett = new DettaglioMacchinaAgricolaLocataInputType();
                        dett.Item = targaType;
						request.login = new dettaglioMacchinaAgricolaLocatarioClient.LoginType();
                        request.dettaglioMacchinaAgricolaLocataInput = dett;

                        #endregion

                        #region Metodo

                        // A synchronous call. A fault or a communication error throws, runs the
                        // finally block, and ends in the outer catch.
                        DettaglioMacchinaAgricolaLocataResponseType DettaglioMacchinaAgricolaLocataResponse = client.dettaglioMacchinaAgricolaLocata(request);

                        #endregion

                        // If the first response item is null, no field is written and every
                        // property stays "".
                        if (DettaglioMacchinaAgricolaLocataResponse.Items[0] != null)
                        {
                            #region Risultato errore
                            // Items is an array of untyped choice objects, and the type name of
                            // the first element picks the branch. For example, a ToString of
                            // "UranoMCTC.dettaglioMacchinaAgricolaLocatarioClient.ErrorType"
                            // reduces to "ErrorType" and takes the error path. Only the first code
                            // and the first description are kept.
                            if (NomeNodo(DettaglioMacchinaAgricolaLocataResponse.Items[0].ToString()) == "ErrorType")
                            {
                                dettaglioMacchinaAgricolaLocatarioClient.ErrorType error =
                                    (dettaglioMacchinaAgricolaLocatarioClient.ErrorType)
                                    DettaglioMacchinaAgricolaLocataResponse.Items[0];

                                CodiceErrore = error.codiceErrore[0];
                                DescrizioneErrore = error.descrizioneErrore[0];
                            }
                            #endregion
                            #region Risultato positivo
                            else
                            {
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                // On success the holder is read by position: Items[4] is cast to
                                // ListaLocatariType and the first locatari entry is taken. Any
                                // further entries are ignored. If that slot holds another type,
                                // the cast throws and control lands in the catch.
                                dettaglioMacchinaAgricolaLocatarioClient.DatiProprietarioVeicoloLocatoType proprietario =
                                    ((dettaglioMacchinaAgricolaLocatarioClient.ListaLocatariType) DettaglioMacchinaAgricolaLocataResponse
                                        .Items[4]).locatari[0].locatari;

                                // If Item is null or names neither person type, only the error
                                // fields are cleared and everything else stays "".
                                if (proprietario.Item != null)
                                {
                                    #region Persona fisica
                                    if (NomeNodo(proprietario.Item.ToString()) == "PersonaFisicaVeicoloLocatoType")
                                    {
                                        dettaglioMacchinaAgricolaLocatarioClient.PersonaFisicaVeicoloLocatoType personaFisica =
                                            (dettaglioMacchinaAgricolaLocatarioClient.PersonaFisicaVeicoloLocatoType)
                                            proprietario.Item;

                                        Cognome = personaFisica.anagrafica.cognome;
                                        Nome = personaFisica.anagrafica.nome;

                                        // A four-character value is treated as a bare year and
                                        // becomes 1 January, so "1975" gives "01/01/1975". Any
                                        // other value goes through Convert.ToDateTime, so a
                                        // DateTime of 3 March 1980 gives "03/03/1980". The '/' in
                                        // the format is the current culture's date separator.
                                        if (personaFisica.anagrafica.Item.ToString().Length == 4)
                                        {
                                            DataNascita = "01/01/" + personaFisica.anagrafica.Item.ToString();
                                        }
                                        else
                                        {
                                            DataNascita = Convert.ToDateTime(personaFisica.anagrafica.Item)
                                                .ToString("dd/MM/yyyy");
                                        }

                                        CodiceFiscale = personaFisica.anagrafica.codiceFiscale;

                                        // Sex is derived only for 16-character codes: a
                                        // GiornoNascita above 40 gives "F", anything else gives
                                        // "M" (45 gives F, 12 gives M). Codes of any other length
                                        // leave Sesso as "".
                                        if (personaFisica.anagrafica.codiceFiscale.Length == 16)
                                        {
                                            if (personaFisica.anagrafica.codiceFiscale.GiornoNascita() > 40)
                                            {
                                                Sesso = "F";
                                            }
                                            else
                                            {
                                                Sesso = "M";
                                            }
                                        }

                                        // The birthplace is a choice object. An Italian place
                                        // fills municipality and province and blanks the foreign
                                        // fields. A foreign place fills the country code and
                                        // locality and blanks the Italian ones. Any other type
                                        // leaves all of them at "".
                                        if (NomeNodo(personaFisica.anagrafica.luogoNascita.Item.ToString()) ==
                                            "LuogoItalianoOutputType")
                                        {
                                            dettaglioMacchinaAgricolaLocatarioClient.LuogoItalianoOutputType
                                                italianoOutputType =
                                                    (dettaglioMacchinaAgricolaLocatarioClient.LuogoItalianoOutputType)
                                                    personaFisica.anagrafica.luogoNascita.Item;

                                            ComuneNascita = italianoOutputType.descrizioneComune;
                                            ProvinciaNascita = italianoOutputType.siglaProvincia;
                                            StatoNascita = "";
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = "";
                                            CodISTATNascita = "";
                                        }
                                        else if (NomeNodo(personaFisica.anagrafica.luogoNascita.Item.ToString()) ==
                                                 "LuogoEsteroOutputType")
                                        {
                                            dettaglioMacchinaAgricolaLocatarioClient.LuogoEsteroOutputType esteroOutputType =
                                                (dettaglioMacchinaAgricolaLocatarioClient.LuogoEsteroOutputType)
                                                personaFisica.anagrafica.luogoNascita.Item;

                                            ComuneNascita = "";
                                            ProvinciaNascita = "";
                                            StatoNascita = esteroOutputType.codiceInternazionaleEstero;
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = esteroOutputType.localitaEstera;
                                            CodISTATNascita = "";
                                        }

                                        // When ItemsElementName names neither comuneResidenza nor
                                        // datiResidenzaEstera, the residence fields keep the ""
                                        // set at the start.
                                        if (personaFisica.ItemsElementName.Contains(dettaglioMacchinaAgricolaLocatarioClient
                                            .ItemsChoiceType.comuneResidenza))
                                        {
                                            // Position matters here: Items[1] is taken as the
                                            // municipality and Items[0] as the province.
                                            ComuneResidenza = personaFisica.Items[1].ToString();
                                            ProvinciaResidenza = personaFisica.Items[0].ToString();
                                            StatoResidenza = "";
                                            CapResidenza = "";
                                            CodiceCatastaleResidenza = "";
                                        }
                                        else if (personaFisica.ItemsElementName.Contains(dettaglioMacchinaAgricolaLocatarioClient
                                            .ItemsChoiceType.datiResidenzaEstera))
                                        {
                                            // For a foreign residence, Items[0] is cast to
                                            // LuogoEsteroOutputType. Only locality and country are
                                            // filled; the municipality, province and CAP fields
                                            // stay "".
                                            dettaglioMacchinaAgricolaLocatarioClient.LuogoEsteroOutputType esteroOutputType =
                                                (dettaglioMacchinaAgricolaLocatarioClient.LuogoEsteroOutputType)
                                                personaFisica.Items[0];

                                            LocalitaEsteraResidenza = esteroOutputType.localitaEstera;
                                            StatoResidenza = esteroOutputType.codiceInternazionaleEstero;
                                        }

                                        // Copied in every natural-person case, whichever residence
                                        // branch ran.
                                        IndirizzoResidenza = personaFisica.indirizzoResidenza;
                                    }
                                    #endregion
                                    #region Persona giuridica
                                    else if (NomeNodo(proprietario.Item.ToString()) == "PersonaGiuridicaVeicoloLocatoType")
                                    {
                                        // For a legal person, the denomination goes into Cognome
                                        // and the tax code or VAT number into CodiceFiscale. Nome,
                                        // Sesso and all birth fields stay "".
                                        dettaglioMacchinaAgricolaLocatarioClient.PersonaGiuridicaVeicoloLocatoType
                                            personaGiuridica =
                                                (dettaglioMacchinaAgricolaLocatarioClient.PersonaGiuridicaVeicoloLocatoType)
                                                proprietario.Item;

                                        Cognome = personaGiuridica.denominazionePersonaGiuridica;
                                        CodiceFiscale = personaGiuridica.codiceFiscalePartitaIVA;

                                        // The registered office goes into the residence fields, as
                                        // either Italian or foreign, chosen by the type name of
                                        // Item.
                                        if (NomeNodo(personaGiuridica.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            dettaglioMacchinaAgricolaLocatarioClient.LuogoItalianoOutputType
                                                sedeLegale =
                                                    (dettaglioMacchinaAgricolaLocatarioClient.LuogoItalianoOutputType)
                                                    personaGiuridica.Item;

                                            ComuneResidenza = sedeLegale.descrizioneComune;
                                            ProvinciaResidenza = sedeLegale.siglaProvincia;
                                        }
                                        else if (NomeNodo(personaGiuridica.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            dettaglioMacchinaAgricolaLocatarioClient.LuogoEsteroOutputType sedeLegaleEstero =
                                                (dettaglioMacchinaAgricolaLocatarioClient.LuogoEsteroOutputType)
                                                personaGiuridica.Item;

                                            LocalitaEsteraResidenza = sedeLegaleEstero.localitaEstera;
                                            StatoResidenza = sedeLegaleEstero.codiceInternazionaleEstero;
                                        }

                                        IndirizzoResidenza = personaGiuridica.indirizzo;
                                    }
                                    #endregion
                                }

                            }
                            #endregion
                        }
                    }

                    #endregion
                }
                finally
                {
                    // Runs whether the call returned or threw. An exception from the try block
                    // still reaches the outer catch after this runs, and so does one thrown by
                    // Chiudi itself.
                    client.Chiudi();
                }

                #endregion
            }
            catch (Exception ex)
            {
                // Catches any exception from setup, the call or the mapping (for example a bad
                // cast or index), logs the message and stack trace through the static Serilog
                // logger, and does not rethrow, so construction still completes.
                Serilog.Log.Error(ex.Message + "\n\n" + ex.StackTrace);
            }
        }

        /// <summary>
        /// Returns the text after the last '.', so "A.B.LuogoEsteroOutputType" gives
        /// "LuogoEsteroOutputType", and text without a dot is returned whole. This depends on
        /// ToString giving the full type name, which is Object.ToString's default. str must not be
        /// null.
        /// </summary>
        private string NomeNodo(string str)
        {
            return str.Split(new char[] { '.' }).Last().ToString();
        }
        #endregion
    }
}
