/*
 * Queries a SOAP service for one vehicle's details by plate and copies the result into flat string
 * properties. The constructor does all the work in order. It resets every property to "", adds the
 * credentials as a message header, sends the request, then inspects each polymorphic response item
 * by the last segment of its type name through NomeNodo. An error response fills only the two
 * error fields; otherwise the owner's identity, birthplace and residence, the model and, when
 * requested, the PDF are filled. Any exception is logged and rethrown from the constructor.
 */
using System;
using System.Linq;
using System.ServiceModel;
using UranoMCTC.dettaglioRimorchioCoClient;
using System.Windows.Forms;

namespace UranoMCTC.Models
{
    /// <summary>
    /// An instance holds the outcome of the single request made when it is constructed; a fresh
    /// lookup needs a new instance.
    /// </summary>
    public class DatiComproprietarioRimorchio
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
        /// Set, together with DescrizioneErrore, only when the first response item is an ErrorType;
        /// after a successful response both stay "".
        /// </summary>
        public string CodiceErrore { get; set; }
        public string DescrizioneErrore { get; set; }
        /// <summary>
        /// Holds the document as Base64 only when pdf was requested and the response includes the
        /// bytes; a copy is also saved to disk.
        /// </summary>
        public string PDF_Base64 { get; set; }

        /// <summary>
        /// Targa becomes the plate number of the request, Username and Password go into a SOAP
        /// header, and pdf asks for the document. Fields the response leaves out keep the ""
        /// assigned at the start.
        /// </summary>
        public DatiComproprietarioRimorchio(string Targa, string Username, string Password, bool pdf = false)
        {
            //Inizializzazione parametri
            foreach (System.Reflection.PropertyInfo prop in GetType().GetProperties())
            {
                // All public properties here are strings, so every one is reset; no field can be
                // null afterwards, even when the response is an error or empty.
                if (prop.PropertyType == typeof(string))
                {
                    prop.SetValue(this, "");
                }

            }

            try
            {
                // This static setting applies to the whole process, so every later connection of
                // the application is affected as well.
                System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12;

                dettaglioRimorchioCoClient.dettaglioRimorchioComproprietariClient proxy = new dettaglioRimorchioCoClient.dettaglioRimorchioComproprietariClient();
                try
                {
                    // The header below is attached to calls made on this channel only while the
                    // scope is open; moving the call outside the block would send the request
                    // without it.
                    using (new OperationContextScope(proxy.InnerChannel))
                    {
                        //Aggiungo l'header a livello di operation con le credenziali (UserName e Password) necessarie all'autenticazione verso il WS
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));

                        TargaType targaTypeVar = new TargaType();
                        targaTypeVar.numeroTarga = Targa;
                        DettaglioRimorchioInputType dmb = new DettaglioRimorchioInputType();
                        dmb.dettaglioRimorchioBaseInput = new DettaglioRimorchioBaseInputType();
                        dmb.dettaglioRimorchioBaseInput.Item = targaTypeVar;
                        // The login element carries no values; the credentials travel only in the
                        // header.
                        dmb.login = new LoginType();
                        dmb.pdf = pdf;

                        // The first response item is either the error or the data; when it is
                        // null, the constructor ends with every field still "".
                        DettaglioRimorchioComproprietariResponseType result = proxy.dettaglioRimorchioComproprietari(dmb);

                        // Se il primo elemento di ritorno ha come ultimo nodo "ErrorType" => errore
                        if (result.Items[0] != null)
                        {
                            // NomeNodo compares only the last dot-separated part of ToString,
                            // which for a type without an override is its full name; for example
                            // "UranoMCTC.dettaglioRimorchioCoClient.ErrorType" gives "ErrorType".
                            if (NomeNodo(result.Items[0].ToString()) == "ErrorType")
                            {
                                // Just the first element of each error array is copied; extra
                                // codes or descriptions are dropped.
                                dettaglioRimorchioCoClient.ErrorType errore = (ErrorType)result.Items[0];
                                CodiceErrore = errore.codiceErrore[0];
                                DescrizioneErrore = errore.descrizioneErrore[0];
                            }
                            else
                            {
                                // Altrimenti ok
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                // Index 0 of the output's own Items holds the owner and vehicle
                                // data, and index 1 the PDF bytes used at the end.
                                dettaglioRimorchioCoClient.DettaglioRimorchioComproprietariOutputType outputValue = (DettaglioRimorchioComproprietariOutputType)result.Items[0];

                                dettaglioRimorchioCoClient.DatiRimorchioComproprietariOutputType stream = (DatiRimorchioComproprietariOutputType)outputValue.Items[0];

                                // Only a natural person or a legal entity is handled; an owner
                                // item of any other type leaves the owner fields at "".
                                if (stream.datiProprietario.Item != null)
                                {
                                    //proprietario fisico
                                    if (NomeNodo(stream.datiProprietario.Item.ToString()) == "PersonaFisicaType")
                                    {
                                        dettaglioRimorchioCoClient.PersonaFisicaType pf = (PersonaFisicaType)stream.datiProprietario.Item;
                                        Cognome = pf.anagrafica.cognome;
                                        Nome = pf.anagrafica.nome;
                                        // A value four characters long is a year alone, so the day
                                        // and month default to 01/01; for example "1982" becomes
                                        // "01/01/1982". Otherwise the value is converted to a date
                                        // and printed as day/month/year.
                                        if (pf.anagrafica.Item.ToString().Length == 4)
                                        {
                                            DataNascita = "01/01/" + pf.anagrafica.Item.ToString();
                                        }
                                        else
                                        {
                                            DataNascita = Convert.ToDateTime(pf.anagrafica.Item).ToString("dd/MM/yyyy"); ;
                                        }
                                        // Sesso is set only for a 16-character code; for any other
                                        // length it stays "".
                                        CodiceFiscale = pf.anagrafica.codiceFiscale;
                                        // Characters 9 and 10 of a 16-character codice fiscale
                                        // give the birth day, plus 40 for women. For example, "52"
                                        // means the 12th, female.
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

                                        // Italian and foreign birthplaces fill different fields,
                                        // and each branch resets the other kind's fields to ""
                                        // again.
                                        if (NomeNodo(pf.anagrafica.luogoNascita.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            dettaglioRimorchioCoClient.LuogoItalianoOutputType outputLuogo = (LuogoItalianoOutputType)pf.anagrafica.luogoNascita.Item;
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
                                            dettaglioRimorchioCoClient.LuogoEsteroOutputType outputLuogo = (LuogoEsteroOutputType)pf.anagrafica.luogoNascita.Item;
                                            ComuneNascita = "";
                                            ProvinciaNascita = "";
                                            StatoNascita = outputLuogo.codiceInternazionaleEstero;
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = outputLuogo.localitaEstera;
                                            CodISTATNascita = "";
                                        }

                                        DatiResidenzaType residenza = pf.residenza;

                                        // ItemsElementName tells which choice of residence
                                        // arrived. For an Italian one the values are taken by
                                        // position: province from index 0 and municipality from
                                        // index 1.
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
                                            // A foreign residence has its place object at index 0;
                                            // the Italian-only fields keep their initial "".
                                            dettaglioRimorchioCoClient.LuogoEsteroOutputType outputLuogo = (dettaglioRimorchioCoClient.LuogoEsteroOutputType)residenza.Items[0];
                                            LocalitaEsteraResidenza = outputLuogo.localitaEstera;
                                            StatoResidenza = outputLuogo.codiceInternazionaleEstero;
                                        }
                                        IndirizzoResidenza = residenza.indirizzoResidenza;
                                    }
                                    else if (NomeNodo(stream.datiProprietario.Item.ToString()) == "PersonaGiuridicaType")
                                    {
                                        // A company's name is stored in Cognome and Nome stays "".
                                        // Its seat, Italian or foreign, is written into the
                                        // residence fields, and the birth fields and Sesso stay
                                        // empty.
                                        dettaglioRimorchioCoClient.PersonaGiuridicaType pg = (PersonaGiuridicaType)stream.datiProprietario.Item;
                                        Cognome = pg.denominazionePersonaGiuridica;
                                        CodiceFiscale = pg.codiceFiscalePartitaIVA;
                                        if (NomeNodo(pg.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            dettaglioRimorchioCoClient.LuogoItalianoOutputType outputLuogo = (LuogoItalianoOutputType)pg.Item;
                                            ComuneResidenza = outputLuogo.descrizioneComune;
                                            ProvinciaResidenza = outputLuogo.siglaProvincia;
                                        }
                                        else if (NomeNodo(pg.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            dettaglioRimorchioCoClient.LuogoEsteroOutputType outputLuogo = (LuogoEsteroOutputType)pg.Item;
                                            LocalitaEsteraResidenza = outputLuogo.localitaEstera;
                                            StatoResidenza = outputLuogo.codiceInternazionaleEstero;
                                        }
                                        IndirizzoResidenza = pg.indirizzo;
                                    }
                                }

                                // The model is copied only when the vehicle data element is
                                // present.
                                if (stream.datiVeicolo != null)
                                {
                                    Modello = (stream.datiVeicolo).modelloVeicolo;
                                }

                                // The bytes at index 1 are read only when the caller passed pdf as
                                // true.
                                if (pdf)
                                {
                                    if (outputValue.Items[1] != null)
                                    {
                                        PDF_Base64 = Convert.ToBase64String((byte[])outputValue.Items[1]);
                                        // CreateDirectory has no effect if the folder is already
                                        // there, so it runs on every lookup.
                                        System.IO.Directory.CreateDirectory(Application.StartupPath + "/PDF_VISURE");
                                        // The new GUID in each file name means repeated requests
                                        // for the same plate produce separate files instead of
                                        // replacing one.
                                        System.IO.File.WriteAllBytes(Application.StartupPath + "/PDF_VISURE/" + Targa + "_" + Guid.NewGuid().ToString() + ".pdf", (byte[])outputValue.Items[1]);
                                    }
                                }
                            }
                        }
                    }
                }
                finally
                {
                    // Always reached once the proxy exists, whether the call returned or threw.
                    proxy.Chiudi();
                }
            }
            catch (Exception ex)
            {

                // One log entry carries both the message and the stack trace before the exception
                // propagates.
                Serilog.Log.Error(ex.Message + "\n\n" + ex.StackTrace);

                // A bare throw keeps the original stack trace, and since it leaves the
                // constructor, no instance reaches the caller.
                throw;
            }

        }

        /// <summary>
        /// Split always yields at least one element, so Last cannot fail; text without dots is
        /// returned as is, and "" stays "".
        /// </summary>
        private string NomeNodo(string str)
        {
            return str.Split('.').Last().ToString();
        }
    }
}
