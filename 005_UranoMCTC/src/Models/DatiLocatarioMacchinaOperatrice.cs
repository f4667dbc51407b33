/*
 * Retrieves, by plate number, the holder data for a leased operating machine from a SOAP service
 * and copies it into string properties while the object is being built. The constructor resets the
 * strings to "". It then sets TLS and the certificate check, opens an operation scope carrying a
 * SecurityHeader, sends the request and maps the response. The success payload is the first
 * response item itself, whose datiProprietario holds either a natural or a legal person. An error
 * node fills the two error fields, and exceptions are logged without being rethrown.
 */
using System;
using System.Linq;
using System.Net;
using System.Net.Security;
using System.Reflection;
using System.ServiceModel;
using UranoMCTC.dettaglioMacchinaOperatriceLocatarioClient;

namespace UranoMCTC.Models
{
    class DatiLocatarioMacchinaOperatrice
    {
        #region Properties

        /// <summary>
        /// Also receives the company name when the holder is a legal person.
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
        /// "" on success or on an empty response; otherwise the first entry of the service's
        /// codiceErrore array.
        /// </summary>
        public string CodiceErrore { get; set; }

        public string DescrizioneErrore { get; set; }

        #endregion

        #region Costruttore

        /// <summary>
        /// Performs the remote lookup as part of construction. Targa becomes numeroTarga, and the
        /// credentials are used only to build the header.
        /// </summary>
        public DatiLocatarioMacchinaOperatrice(string Targa, string Username, string Password)
        {
            #region Pulizia dati

            // The reflection pass gives each public string property "" first. Any branch or
            // failure that skips a field therefore leaves it empty instead of null.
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

                // Overwrites the process-wide protocol setting, so every ServicePointManager-based
                // connection in the process is restricted to TLS 1.2.
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

                // Certificates pass only with SslPolicyErrors.None. The handler sits on a static
                // event and stays attached after this object is gone.
                ServicePointManager.ServerCertificateValidationCallback +=
                    (sender, certificate, chain, sslPolicyErrors) => sslPolicyErrors == SslPolicyErrors.None;

                dettaglioMacchinaOperatriceLocataClient client = new dettaglioMacchinaOperatriceLocataClient();
                try
                {
                    #region Intestazione credenziali

                    // The credential header lives on the scope's outgoing headers, so the service
                    // call below must stay inside this using block to carry it.
                    using (new OperationContextScope(client.InnerChannel))
                    {
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        #region Creo e valorizzo oggetto

                        TargaType targaType = new TargaType();
                        targaType.numeroTarga = Targa;

                        // Here the plate and an empty LoginType both sit on the input object,
                        // which is passed directly as the call argument.
                        dettaglioMacchinaOperatriceLocatarioClient.DettaglioMacchinaOperatriceLocataInputType utenza =
                            new dettaglioMacchinaOperatriceLocatarioClient.DettaglioMacchinaOperatriceLocataInputType();

                        utenza.Item = targaType;
						utenza.login = new dettaglioMacchinaOperatriceLocatarioClient.LoginType();

                        #endregion

                        #region Metodo

                        // A blocking call. Faults and transport errors throw past the mapping,
                        // into the finally and then the catch.
                        DettaglioMacchinaOperatriceLocataResponseType DettaglioMacchinaOperatriceLocataResponse = client.dettaglioMacchinaOperatriceLocata(utenza);

                        #endregion

                        // A null first item skips all mapping, and every property remains "".
                        if (DettaglioMacchinaOperatriceLocataResponse.Items[0] != null)
                        {
                            #region Risultato errore
                            // The first item's type name separates an ErrorType from the output
                            // object. Only the first code and the first description of the error
                            // are copied.
                            if (NomeNodo(DettaglioMacchinaOperatriceLocataResponse.Items[0].ToString()) == "ErrorType")
                            {
                                dettaglioMacchinaOperatriceLocatarioClient.ErrorType error =
                                    (dettaglioMacchinaOperatriceLocatarioClient.ErrorType)
                                    DettaglioMacchinaOperatriceLocataResponse.Items[0];

                                CodiceErrore = error.codiceErrore[0];
                                DescrizioneErrore = error.descrizioneErrore[0];
                            }
                            #endregion
                            #region Risultato positivo
                            else
                            {
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                // The first item is cast to
                                // DettaglioMacchinaOperatriceLocataOutput, and its
                                // datiProprietario is the holder. An unexpected type there makes
                                // the cast throw, which ends in the catch.
                                dettaglioMacchinaOperatriceLocatarioClient.DatiProprietarioVeicoloLocatoType proprietario =
                                    ((dettaglioMacchinaOperatriceLocatarioClient.DettaglioMacchinaOperatriceLocataOutput) DettaglioMacchinaOperatriceLocataResponse.Items[0]).datiProprietario;

                                // A null Item, or an unrecognised type name, leaves only the
                                // cleared error fields set.
                                if (proprietario.Item != null)
                                {
                                    #region Persona fisica
                                    if (NomeNodo(proprietario.Item.ToString()) == "PersonaFisicaVeicoloLocatoType")
                                    {
                                        dettaglioMacchinaOperatriceLocatarioClient.PersonaFisicaVeicoloLocatoType personaFisica =
                                            (dettaglioMacchinaOperatriceLocatarioClient.PersonaFisicaVeicoloLocatoType)
                                            proprietario.Item;

                                        Cognome = personaFisica.anagrafica.cognome;
                                        Nome = personaFisica.anagrafica.nome;

                                        // A four-character value is read as a year, so "1962"
                                        // gives "01/01/1962". Otherwise Convert.ToDateTime plus
                                        // "dd/MM/yyyy" formats it, so 7 November 1990 gives
                                        // "07/11/1990", with '/' taken from the current culture.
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

                                        // Sesso is set only when the code has 16 characters:
                                        // GiornoNascita above 40 gives "F", otherwise "M" (52
                                        // gives F, 40 gives M). Shorter or longer codes leave "".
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

                                        // An Italian birthplace fills municipality and province,
                                        // and a foreign one fills country code and locality. Each
                                        // branch blanks the other branch's fields, and any other
                                        // type leaves all of them at "".
                                        if (NomeNodo(personaFisica.anagrafica.luogoNascita.Item.ToString()) ==
                                            "LuogoItalianoOutputType")
                                        {
                                            dettaglioMacchinaOperatriceLocatarioClient.LuogoItalianoOutputType
                                                italianoOutputType =
                                                    (dettaglioMacchinaOperatriceLocatarioClient.LuogoItalianoOutputType)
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
                                            dettaglioMacchinaOperatriceLocatarioClient.LuogoEsteroOutputType esteroOutputType =
                                                (dettaglioMacchinaOperatriceLocatarioClient.LuogoEsteroOutputType)
                                                personaFisica.anagrafica.luogoNascita.Item;

                                            ComuneNascita = "";
                                            ProvinciaNascita = "";
                                            StatoNascita = esteroOutputType.codiceInternazionaleEstero;
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = esteroOutputType.localitaEstera;
                                            CodISTATNascita = "";
                                        }

                                        // The residence is an XML choice told apart by
                                        // ItemsElementName; Items[1] and Items[0] are then read by
                                        // position as municipality and province.
                                        if (personaFisica.ItemsElementName.Contains(dettaglioMacchinaOperatriceLocatarioClient
                                            .ItemsChoiceType.comuneResidenza))
                                        {
                                            ComuneResidenza = personaFisica.Items[1].ToString();
                                            ProvinciaResidenza = personaFisica.Items[0].ToString();
                                            StatoResidenza = "";
                                            CapResidenza = "";
                                            CodiceCatastaleResidenza = "";
                                        }
                                        else if (personaFisica.ItemsElementName.Contains(dettaglioMacchinaOperatriceLocatarioClient
                                            .ItemsChoiceType.datiResidenzaEstera))
                                        {
                                            // In the foreign-residence case, Items[0] is the
                                            // LuogoEsteroOutputType. Locality and country are
                                            // filled, and the Italian residence fields keep "".
                                            dettaglioMacchinaOperatriceLocatarioClient.LuogoEsteroOutputType esteroOutputType =
                                                (dettaglioMacchinaOperatriceLocatarioClient.LuogoEsteroOutputType)
                                                personaFisica.Items[0];

                                            LocalitaEsteraResidenza = esteroOutputType.localitaEstera;
                                            StatoResidenza = esteroOutputType.codiceInternazionaleEstero;
                                        }

                                        // Set for every natural person, even when neither
                                        // residence case matched.
                                        IndirizzoResidenza = personaFisica.indirizzoResidenza;
                                    }
                                    #endregion
                                    #region Persona giuridica
                                    else if (NomeNodo(proprietario.Item.ToString()) == "PersonaGiuridicaVeicoloLocatoType")
                                    {
                                        // For a legal person, Cognome takes the denomination and
                                        // CodiceFiscale takes the tax code or VAT number. Nome,
                                        // Sesso and all birth data stay "".
                                        dettaglioMacchinaOperatriceLocatarioClient.PersonaGiuridicaVeicoloLocatoType
                                            personaGiuridica =
                                                (dettaglioMacchinaOperatriceLocatarioClient.PersonaGiuridicaVeicoloLocatoType)
                                                proprietario.Item;

                                        Cognome = personaGiuridica.denominazionePersonaGiuridica;
                                        CodiceFiscale = personaGiuridica.codiceFiscalePartitaIVA;

                                        // The registered office is written into the residence
                                        // fields, using the Italian or foreign mapping according
                                        // to the type name of Item.
                                        if (NomeNodo(personaGiuridica.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            dettaglioMacchinaOperatriceLocatarioClient.LuogoItalianoOutputType
                                                sedeLegale =
                                                    (dettaglioMacchinaOperatriceLocatarioClient.LuogoItalianoOutputType)
                                                    personaGiuridica.Item;

                                            ComuneResidenza = sedeLegale.descrizioneComune;
                                            ProvinciaResidenza = sedeLegale.siglaProvincia;
                                        }
                                        else if (NomeNodo(personaGiuridica.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            dettaglioMacchinaOperatriceLocatarioClient.LuogoEsteroOutputType sedeLegaleEstero =
                                                (dettaglioMacchinaOperatriceLocatarioClient.LuogoEsteroOutputType)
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
                    // Executes after both a normal return and an exception. A pending exception,
                    // or one thrown by Chiudi, then propagates to the catch below.
                    client.Chiudi();
                }
                #endregion
            }
            catch (Exception ex)
            {
                // Every exception from the try block ends here: it is logged with its stack trace
                // via Serilog and not rethrown, so the caller still receives a constructed object.
                Serilog.Log.Error(ex.Message + "\n\n" + ex.StackTrace);
            }
        }

        /// <summary>
        /// Keeps the last dot-separated segment of a ToString result, so
        /// "X.Y.PersonaGiuridicaVeicoloLocatoType" gives "PersonaGiuridicaVeicoloLocatoType". A
        /// string with no dot comes back unchanged, and str must not be null.
        /// </summary>
        private string NomeNodo(string str)
        {
            return str.Split(new char[] { '.' }).Last().ToString();
        }
        #endregion
    }
}
