/*
 * Queries a WCF service for the record linked to the given Targa and copies the reply into flat
 * string properties. All the work happens in the constructor. It blanks every string property,
 * then sends one request that carries a SecurityHeader built from the caller's credentials. It
 * then uses NomeNodo to check the runtime class name of each returned item and choose between an
 * error, a natural person and a legal entity, and which birth and residence fields to fill. Any
 * exception is logged and swallowed, so a finished object may be only partly filled, and
 * CodiceErrore stays empty unless the service itself reported an error.
 */
using Newtonsoft.Json;
using Serilog;
using System;
using System.Linq;
using System.Net;
using System.ServiceModel;
using Uhn.ServiceModel.DynamicProxy;
using UranoMCTC.dettaglioMotoveicoloLocatarioClient;

namespace UranoMCTC.Models
{
    /// <summary>
    /// Holds the lookup result only as strings; each one starts as "" and is overwritten only when
    /// the matching branch of the constructor reads a value from the reply.
    /// </summary>
    class DatiLocatarioMotoveicolo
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
        /// Filled only from an ErrorType item in the reply; a successful reply resets both to "",
        /// and a caught exception leaves both at "".
        /// </summary>
        public string CodiceErrore { get; set; }
        public string DescrizioneErrore { get; set; }

        /// <summary>
        /// Runs the whole lookup synchronously; Username and Password are used only to build the
        /// outgoing SecurityHeader.
        /// </summary>
        public DatiLocatarioMotoveicolo(string Targa, string Username, string Password)
        {
            // Reflection resets every public string property to "", so fields no branch touches
            // read as empty rather than null. Examples are Nome for a legal entity, or the birth
            // fields when the place type matches neither branch.
            foreach (var p in this.GetType().GetProperties())
            {
                if (p.PropertyType == typeof(string))
                {
                    p.SetValue(this, "");
                }
            }

            try
            {
                // ServicePointManager is process-wide, so this setting also affects every later
                // connection it governs in the process, not only this client.
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

                var dc = new dettaglioMotoveicoloLocatarioClient.dettaglioMotoveicoloLocatoClient();
                try
                {
                    // A header added to OperationContext.Current goes only on calls made inside
                    // this scope, so adding the header and calling the service must both stay
                    // within the using block.
                    using (new OperationContextScope(dc.InnerChannel))
                    {
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        var targa = new TargaType();
                        targa.numeroTarga = Targa;
                        var dettMotoveicolo = new DettaglioMotoveicoloLocatoType();
                        var iD = new DettaglioMotoveicoloLocatoInputType();
                        iD.Item = targa;

                        dettMotoveicolo.login = new LoginType();
                        dettMotoveicolo.dettaglioMotoveicoloLocatoInput = iD;

                        // One synchronous call; a transport failure or a service fault throws
                        // here, runs the finally block, and ends in the outer catch.
                        var dc_res = dc.dettaglioMotoveicoloLocato(dettMotoveicolo);

                        // A null first item leaves every field at "", including the error fields.
                        if (dc_res.Items[0] != null)
                        {
                            // The reply signals an error by placing an ErrorType object first; any
                            // other class in that slot is read as a successful reply.
                            if (NomeNodo(dc_res.Items[0].ToString()) == "ErrorType")
                            {
                                ErrorType ert = ((ErrorType)dc_res.Items[0]);
                                // Only the first code and the first description are kept.
                                CodiceErrore = ert.codiceErrore[0];
                                DescrizioneErrore = ert.descrizioneErrore[0];
                            }
                            else
                            {
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                // Reads the fifth reply item as the list and keeps only its first
                                // entry; any further entries are ignored.
                                DatiProprietarioVeicoloLocatoType dpvlt = ((ListaLocatariType)dc_res.Items[4]).locatari[0].locatari;

                                // With a null Item no personal or residence data is set, although
                                // the error fields have already been cleared.
                                if (dpvlt.Item != null)
                                {
                                    // The string compared is the class name, not the XML element
                                    // name; this branch runs only if the runtime class is called
                                    // PersonaFisicaVeicoloLocatoType.
                                    if (NomeNodo(dpvlt.Item.ToString()) == "PersonaFisicaVeicoloLocatoType")
                                    {
                                        PersonaFisicaVeicoloLocatoType plt = ((PersonaFisicaVeicoloLocatoType)dpvlt.Item);

                                        Cognome = plt.anagrafica.cognome;
                                        Nome = plt.anagrafica.nome;

                                        // A four-character value is taken as a bare year, so
                                        // "1980" becomes "01/01/1980". Any other value goes
                                        // through Convert.ToDateTime, which parses a string with
                                        // the current culture, and is printed as day/month/year.
                                        if (plt.anagrafica.Item.ToString().Length == 4)
                                        {
                                            DataNascita = "01/01/" + plt.anagrafica.Item.ToString();
                                        }
                                        else
                                        {
                                            DataNascita = Convert.ToDateTime(plt.anagrafica.Item).ToString("dd/MM/yyyy");
                                        }

                                        CodiceFiscale = plt.anagrafica.codiceFiscale;

                                        // In a 16-character tax code, positions 9–10 hold the
                                        // birth day; it is above 40 for women. For example "45"
                                        // gives F and "12" gives M. Other lengths leave Sesso
                                        // empty.
                                        if (plt.anagrafica.codiceFiscale.Length == 16)
                                        {
                                            if (plt.anagrafica.codiceFiscale.GiornoNascita() > 40)
                                            {
                                                Sesso = "F";
                                            }
                                            else
                                            {
                                                Sesso = "M";
                                            }
                                        }

                                        // An Italian birthplace fills the municipality and
                                        // province; a foreign one fills the country code and
                                        // locality. Any other place type leaves all birth-place
                                        // fields at their initial "".
                                        if (NomeNodo(plt.anagrafica.luogoNascita.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            LuogoItalianoOutputType lit = (LuogoItalianoOutputType)plt.anagrafica.luogoNascita.Item;
                                            ComuneNascita = lit.descrizioneComune;
                                            ProvinciaNascita = lit.siglaProvincia;
                                            StatoNascita = "";
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = "";
                                            CodISTATNascita = "";
                                        }
                                        else if (NomeNodo(plt.anagrafica.luogoNascita.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            LuogoEsteroOutputType leo = (LuogoEsteroOutputType)plt.anagrafica.luogoNascita.Item;
                                            ComuneNascita = "";
                                            ProvinciaNascita = "";
                                            StatoNascita = leo.codiceInternazionaleEstero;
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = leo.localitaEstera;
                                            CodISTATNascita = "";
                                        }

                                        if (plt.ItemsElementName.Contains(ItemsChoiceType.comuneResidenza))
                                        {
                                            // Relies on fixed positions: the municipality at
                                            // Items[1] and the province at Items[0], whatever
                                            // order ItemsElementName lists.
                                            ComuneResidenza = plt.Items[1].ToString();
                                            ProvinciaResidenza = plt.Items[0].ToString();
                                            StatoResidenza = "";
                                            CapResidenza = "";
                                            CodiceCatastaleResidenza = "";
                                        }
                                        else if (plt.ItemsElementName.Contains(ItemsChoiceType.datiResidenzaEstera))
                                        {
                                            // Assumes the foreign-residence element is at
                                            // Items[0]; a different layout makes the cast throw.
                                            LuogoEsteroOutputType leo = (LuogoEsteroOutputType)plt.Items[0];
                                            LocalitaEsteraResidenza = leo.localitaEstera;
                                            StatoResidenza = leo.codiceInternazionaleEstero;
                                        }

                                        // The address is copied for every natural person,
                                        // whichever residence branch ran or even if none did.
                                        IndirizzoResidenza = plt.indirizzoResidenza;
                                    }
                                    else if (NomeNodo(dpvlt.Item.ToString()) == "PersonaGiuridicaVeicoloLocatoType")
                                    {
                                        // For a legal entity the company name goes into Cognome;
                                        // Nome, Sesso and all birth fields stay "".
                                        PersonaGiuridicaVeicoloLocatoType pgvlt = ((PersonaGiuridicaVeicoloLocatoType)dpvlt.Item);

                                        Cognome = pgvlt.denominazionePersonaGiuridica;
                                        CodiceFiscale = pgvlt.codiceFiscalePartitaIVA;

                                        // Here the place item fills the residence fields, not the
                                        // birth fields, using the same Italian/foreign split as
                                        // for birthplaces.
                                        if (NomeNodo(pgvlt.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            LuogoItalianoOutputType lit = (LuogoItalianoOutputType)pgvlt.Item;
                                            ComuneResidenza = lit.descrizioneComune;
                                            ProvinciaResidenza = lit.siglaProvincia;
                                        }
                                        else if (NomeNodo(pgvlt.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            LuogoEsteroOutputType leo = (LuogoEsteroOutputType)pgvlt.Item;
                                            LocalitaEsteraResidenza = leo.localitaEstera;
                                            StatoResidenza = leo.codiceInternazionaleEstero;
                                        }

                                        IndirizzoResidenza = pgvlt.indirizzo;
                                    }
                                }
                            }
                        }


                    }
                }
                finally
                {
                    // Runs whether or not the call threw; an exception from the close itself is
                    // caught and logged by the outer handler.
                    dc.Chiudi();
                }

            }
            catch (Exception Exc)
            {
                // Every exception is logged through Serilog's static Log and swallowed, so the
                // constructor never throws to its caller. Fields keep whatever values were set
                // before the failure.
                Log.Error(Exc.Message + "\n\n" + Exc.StackTrace);
            }


        }

        /// <summary>
        /// Returns the text after the last dot. On the ToString() of an object whose class does not
        /// override it, that text is the bare class name, so "Ns.Sub.ErrorType" gives "ErrorType".
        /// A string with no dot comes back whole.
        /// </summary>
        private string NomeNodo(string str)
        {
            return str.Split('.').Last().ToString();
        }
    }
}
