/*
 * Runs the same lookup and field mapping as DatiLocatarioMotoveicolo, but against the
 * dettaglioRimorchioLocatoClient service, using DettaglioRimorchioLocatoType and
 * DettaglioRimorchioLocatoInputType for the request. The constructor clears the string properties,
 * authenticates through a SecurityHeader inside an operation scope, and sends one request for the
 * given Targa. It then maps either a service error or the first entry of the returned list into
 * the properties. Errors raised along the way are logged, never rethrown.
 */
using Newtonsoft.Json;
using Serilog;
using System;
using System.Linq;
using System.Net;
using System.ServiceModel;
using Uhn.ServiceModel.DynamicProxy;
using UranoMCTC.dettaglioRimorchioLocatarioClient;

namespace UranoMCTC.Models
{
    /// <summary>
    /// Result object; constructing it performs the network call, so each new instance means one
    /// request to the service.
    /// </summary>
    class DatiLocatarioRimorchio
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
        /// Set from the reply's first ErrorType item; if parsing fails partway, these stay "" even
        /// though data fields may be missing.
        /// </summary>
        public string CodiceErrore { get; set; }
        public string DescrizioneErrore { get; set; }

        /// <summary>
        /// The credentials are not stored on the object; they exist only in the header of this one
        /// request.
        /// </summary>
        public DatiLocatarioRimorchio(string Targa, string Username, string Password)
        {
            // The blanking must come before the try block, so that even an early exception leaves
            // "" rather than null in every string property.
            foreach (var p in this.GetType().GetProperties())
            {
                if (p.PropertyType == typeof(string))
                {
                    p.SetValue(this, "");
                }
            }

            try
            {
                // Forces TLS 1.2 for the whole process before the client opens its connection.
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;

                var dc = new dettaglioRimorchioLocatarioClient.dettaglioRimorchioLocatoClient();
                try
                {
                    // The scope ties the custom header to this channel's outgoing calls; after
                    // disposal, later calls on the channel would lack it.
                    using (new OperationContextScope(dc.InnerChannel))
                    {
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        var targa = new TargaType();
                        targa.numeroTarga = Targa;
                        var dettRimorchio = new DettaglioRimorchioLocatoType();
                        var iD = new DettaglioRimorchioLocatoInputType();
                        // The Targa value is wrapped in a TargaType and set as the input's Item;
                        // no other input field is filled.
                        iD.Item = targa;

                        // An empty LoginType is sent; authentication travels only in the
                        // SecurityHeader.
                        dettRimorchio.login = new LoginType();
                        dettRimorchio.dettaglioRimorchioLocatoInput = iD;

                        var dc_res = dc.dettaglioRimorchioLocato(dettRimorchio);

                        if (dc_res.Items[0] != null)
                        {
                            // NomeNodo compares bare class names, so a reply whose first item is
                            // an ErrorType takes the error path.
                            if (NomeNodo(dc_res.Items[0].ToString()) == "ErrorType")
                            {
                                ErrorType ert = ((ErrorType)dc_res.Items[0]);
                                CodiceErrore = ert.codiceErrore[0];
                                DescrizioneErrore = ert.descrizioneErrore[0];
                            }
                            else
                            {
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                // Depends on the list sitting at Items[4] and holding at least one
                                // entry; otherwise the cast or the index throws and the outer
                                // catch logs it.
                                DatiProprietarioVeicoloLocatoType dpvlt = ((ListaLocatariType)dc_res.Items[4]).locatari[0].locatari;

                                if (dpvlt.Item != null)
                                {
                                    if (NomeNodo(dpvlt.Item.ToString()) == "PersonaFisicaVeicoloLocatoType")
                                    {
                                        PersonaFisicaVeicoloLocatoType plt = ((PersonaFisicaVeicoloLocatoType)dpvlt.Item);

                                        Cognome = plt.anagrafica.cognome;
                                        Nome = plt.anagrafica.nome;

                                        // Year-only birth dates such as "1975" become
                                        // "01/01/1975"; full dates are reformatted to dd/MM/yyyy
                                        // after culture-dependent parsing.
                                        if (plt.anagrafica.Item.ToString().Length == 4)
                                        {
                                            DataNascita = "01/01/" + plt.anagrafica.Item.ToString();
                                        }
                                        else
                                        {
                                            DataNascita = Convert.ToDateTime(plt.anagrafica.Item).ToString("dd/MM/yyyy");
                                        }

                                        CodiceFiscale = plt.anagrafica.codiceFiscale;

                                        // Sesso is derived only from a 16-character tax code whose
                                        // birth-day part is above 40 for women, giving "F",
                                        // otherwise "M"; any other length leaves it "".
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

                                        // The birthplace type is chosen by the runtime class name:
                                        // Italian places give municipality and province, foreign
                                        // ones give the country code and locality.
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

                                        // ItemsElementName tells which choice element is present,
                                        // but the values are read from Items by position.
                                        if (plt.ItemsElementName.Contains(ItemsChoiceType.comuneResidenza))
                                        {
                                            // Reads by index: the municipality at Items[1] and the
                                            // province at Items[0].
                                            ComuneResidenza = plt.Items[1].ToString();
                                            ProvinciaResidenza = plt.Items[0].ToString();
                                            StatoResidenza = "";
                                            CapResidenza = "";
                                            CodiceCatastaleResidenza = "";
                                        }
                                        else if (plt.ItemsElementName.Contains(ItemsChoiceType.datiResidenzaEstera))
                                        {
                                            // Expects the foreign-residence data at Items[0];
                                            // anything else there makes the cast fail.
                                            LuogoEsteroOutputType leo = (LuogoEsteroOutputType)plt.Items[0];
                                            LocalitaEsteraResidenza = leo.localitaEstera;
                                            StatoResidenza = leo.codiceInternazionaleEstero;
                                        }

                                        // Copied in every natural-person case, including when
                                        // neither residence branch matched.
                                        IndirizzoResidenza = plt.indirizzoResidenza;
                                    }
                                    else if (NomeNodo(dpvlt.Item.ToString()) == "PersonaGiuridicaVeicoloLocatoType")
                                    {
                                        // A legal entity has no personal name or birth data, so
                                        // only the denomination, the tax/VAT code, the place and
                                        // the address are mapped.
                                        PersonaGiuridicaVeicoloLocatoType pgvlt = ((PersonaGiuridicaVeicoloLocatoType)dpvlt.Item);

                                        Cognome = pgvlt.denominazionePersonaGiuridica;
                                        CodiceFiscale = pgvlt.codiceFiscalePartitaIVA;

                                        // An Italian seat fills the municipality and province; a
                                        // foreign one fills the locality and the country code;
                                        // other types leave the residence fields "".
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
                    // Closing sits in a finally block so the client is released after a successful
                    // call and after a failed one alike.
                    dc.Chiudi();
                }

            }
            catch (Exception Exc)
            {
                // Message and stack trace are joined with a blank line; the exception goes no
                // further than this log entry.
                Log.Error(Exc.Message + "\n\n" + Exc.StackTrace);
            }


        }

        /// <summary>
        /// Splits on '.' and keeps the last piece, so "A.B.LuogoEsteroOutputType" gives
        /// "LuogoEsteroOutputType"; this bare name is what every type check here compares against.
        /// </summary>
        private string NomeNodo(string str)
        {
            return str.Split('.').Last().ToString();
        }
    }
}
