/*
 * Fetches the lessee of a leased moped by plate number from a SOAP service and exposes the result
 * as flat string properties. The constructor does everything in order: reset every string property
 * to empty, set TLS 1.2, add a security header with the given credentials, send the plate, then
 * read the reply. An ErrorType reply fills only the error fields. Otherwise the owner record
 * inside the moped details is split into natural or legal person and Italian or foreign place,
 * with NomeNodo comparing short type names, and exceptions are logged rather than rethrown.
 */
using Serilog;
using System;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Reflection;
using System.ServiceModel;
using UranoMCTC.dettaglioCiclomotoreLocatarioClient;

namespace UranoMCTC.Models
{
    /// <summary>
    /// All properties are strings that start as "" after the reset; CodiceErrore and
    /// DescrizioneErrore carry the service's error, the rest the owner's data.
    /// </summary>
    class DatiLocatarioCiclomotore
    {
        /// <summary>
        /// Holds the surname of a natural person or the company name of a legal person, in which
        /// case Nome stays empty.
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
        public string CodiceErrore { get; set; }
        public string DescrizioneErrore { get; set; }

        // ServiceReference per WebService Locatari
        public DatiLocatarioCiclomotore(string Targa, string Username, string Password)
        {
            //Pulizia campi
            foreach (PropertyInfo pInfo in this.GetType().GetProperties())
            {
                // Every public string property is reset through reflection before the try, so
                // callers see "" instead of null for anything the reply does not fill, even after
                // a failure.
                if (pInfo.PropertyType == typeof(System.String))
                {
                    pInfo.SetValue(this, "");
                }
            }


            // Anything thrown inside, from building the client to calling Chiudi, is caught and
            // logged below instead of escaping the constructor.
            try
            {
                ///Accesso WebService
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

                // Created ahead of the inner try so the finally can always close it; the TLS
                // choice above is process-wide and holds for all later connections.
                dettaglioCiclomotoreLocatoClient dettaglioVeicoloLocato = new dettaglioCiclomotoreLocatoClient();
                try
                {
                    // The scope binds OperationContext.Current to this client's channel, so the
                    // header added next is sent only with calls made inside this block.
                    using (new OperationContextScope(dettaglioVeicoloLocato.InnerChannel))
                    {
                        // Username and password travel in this SOAP header, so the login element
                        // of the request body is sent empty.
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        TargaType targaType = new TargaType();
                        targaType.numeroTarga = Targa;

                        DettaglioCiclomotoreLocatoType dettaglioAutoveicoloLocatoType = new DettaglioCiclomotoreLocatoType();
                        DettaglioCiclomotoreLocatoInputType dettaglioAutoveicoloLocatoInputType = new DettaglioCiclomotoreLocatoInputType();

                        // The plate, wrapped in a TargaType, is the choice Item of the input,
                        // which the request carries next to the empty login.
                        dettaglioAutoveicoloLocatoInputType.Item = targaType;
                        dettaglioAutoveicoloLocatoType.login = new LoginType() { };
                        dettaglioAutoveicoloLocatoType.dettaglioCiclomotoreLocatoInput = dettaglioAutoveicoloLocatoInputType;

                        // Blocks until the service replies; a SOAP fault or transport error throws
                        // and ends up in the outer catch.
                        DettaglioCiclomotoreLocatoResponseType risposta = dettaglioVeicoloLocato.dettaglioCiclomotoreLocato(dettaglioAutoveicoloLocatoType);



                        ///Lettura Risposta
                        if (risposta.Items[0] != null)
                        {
                            // When the first item's type name is ErrorType, only the first error
                            // code and first description are copied and no owner data is read.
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

                                // On success the first response item is the moped detail, and the
                                // owner record is taken from its
                                // datiCiclomotoreLocato.datiProprietario.
                                DatiProprietarioVeicoloLocatoType datiProprietario
                                    = ((DettaglioCiclomotoreLocatoOutputType)risposta.Items[0]).datiCiclomotoreLocato.datiProprietario;

                                if (datiProprietario.Item != null)
                                {
                                    // The owner's type name picks the branch; a type other than
                                    // the two handled leaves every owner field empty.
                                    if (NomeNodo(datiProprietario.Item.ToString()) == "PersonaFisicaVeicoloLocatoType")
                                    {
                                        PersonaFisicaVeicoloLocatoType datapersonafisica = (PersonaFisicaVeicoloLocatoType)datiProprietario.Item;

                                        Cognome = datapersonafisica.anagrafica.cognome;
                                        Nome = datapersonafisica.anagrafica.nome;

                                        // A 4-character value is read as a bare year, so "1968"
                                        // becomes "01/01/1968"; any other value is converted with
                                        // Convert.ToDateTime and printed as dd/MM/yyyy, so 9 July
                                        // 1990 gives "09/07/1990".
                                        if (datapersonafisica.anagrafica.Item.ToString().Length == 4)
                                        {
                                            DataNascita = "01/01/" + datapersonafisica.anagrafica.Item.ToString();
                                        }
                                        else
                                        {
                                            DataNascita = Convert.ToDateTime(datapersonafisica.anagrafica.Item).ToString("dd/MM/yyyy");
                                        }

                                        CodiceFiscale = datapersonafisica.anagrafica.codiceFiscale;
                                        // Only a 16-character fiscal code sets Sesso: a birth day
                                        // from GiornoNascita above 40 gives F, so 52 gives F and 7
                                        // gives M; any other length leaves Sesso empty.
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

                                        // An Italian birthplace fills town and province, a foreign
                                        // one fills country code and locality, and each branch
                                        // empties the other's fields; neither type leaves them all
                                        // empty.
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

                                        // Items is read by fixed index, in the order the service sends
                                        // them: 0 for the province, 1 for the town, or 0 for the foreign
                                        // residence.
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

                                        // The street address is copied regardless of which
                                        // residence branch ran.
                                        IndirizzoResidenza = datapersonafisica.indirizzoResidenza;
                                    }
                                    else if (NomeNodo(datiProprietario.Item.ToString()) == "PersonaGiuridicaVeicoloLocatoType")
                                    {
                                        // For a company the birth fields and Sesso stay empty;
                                        // name, fiscal code or VAT number, place and address are
                                        // filled.
                                        PersonaGiuridicaVeicoloLocatoType datapersonaGiuridica = (PersonaGiuridicaVeicoloLocatoType)datiProprietario.Item;

                                        Cognome = datapersonaGiuridica.denominazionePersonaGiuridica;
                                        CodiceFiscale = datapersonaGiuridica.codiceFiscalePartitaIVA;


                                        // The registered place fills the residence fields: town
                                        // and province when Italian, locality and country code
                                        // when foreign.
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
                    // Runs on success and on failure, so Chiudi is always called on the client
                    // before control reaches the outer catch.
                    dettaglioVeicoloLocato.Chiudi();
                }
            }
            catch (Exception exception)
            {
                // The error is only written to Serilog's static logger, and the caller gets the
                // object with whatever fields were set before the failure.
                Log.Error(exception.Message + "\n\n" + exception.StackTrace);
            }
        }
        /// <summary>
        /// Keeps the part after the last dot; with a generated type's default ToString this is the
        /// bare class name, so "A.B.LuogoEsteroOutputType" gives "LuogoEsteroOutputType", and a
        /// string without dots is returned unchanged.
        /// </summary>
        private string NomeNodo(string str)
        {
            string[] words = str.Split('.');
            return words.Last().ToString();
        }
    }
}
