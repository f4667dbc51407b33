/*
 * Fetches owner details for a plate from the ciclomotore SOAP service and copies them into flat
 * string properties. Construction blanks every public string property, then sends one
 * dettaglioCiclomotoreComproprietari request inside an OperationContextScope that holds a
 * credential header. NomeNodo's short type names steer the reading: error or data reply, natural
 * or legal person, Italian or foreign place. The model comes from the additional ciclomotore
 * block, and with pdf set the document is kept as Base64 and saved to a file. The client is closed
 * in a finally block, and exceptions are logged then rethrown unchanged.
 */
using Serilog;
using System;
using System.Linq;
using System.Net;
using System.Net.Security;
using System.Security.Cryptography.X509Certificates;
using System.ServiceModel;
using System.Windows.Forms;
using UranoMCTC.dettaglioCiclomotoreCoClient;

namespace UranoMCTC.Models
{

    public class DatiComproprietarioCiclomotore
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
        public string CodiceErrore { get; set; }
        public string DescrizioneErrore { get; set; }
        public string PDF_Base64 { get; set; }

        public DatiComproprietarioCiclomotore(string Targa, string Username, string Password, bool pdf = false)
        {
            // Every public string property, error and PDF fields included, starts as "" so that
            // unfilled values never read as null.
            var properties = GetType().GetProperties();

            foreach (var property in properties)
            {
                if (property.PropertyType == typeof(string))
                {
                    property.SetValue(this, "");
                }
            }
            try
            {
                // This setting is global to the process's ServicePointManager connections, and it
                // comes before the client is created so that this request travels over TLS 1.2.
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
                dettaglioCiclomotoreComproprietariClient c = new dettaglioCiclomotoreComproprietariClient();
                try
                {
                    using (OperationContextScope scope = new OperationContextScope(c.InnerChannel))
                    {
                        // The header attaches to calls made while this scope is current, so the
                        // request below must be sent inside the using block.
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));
                        TargaType tg = new TargaType();
                        tg.numeroTarga = Targa;
                        DettaglioCiclomotoreBaseType dtl = new DettaglioCiclomotoreBaseType();
                        dtl.dettaglioCiclomotoreBaseInput = new DettaglioCiclomotoreBaseInputType();
                        dtl.dettaglioCiclomotoreBaseInput.Item = tg;
                        // The login element goes out empty; the credentials travel only in the
                        // header.
                        dtl.login = new LoginType();
                        // Requests the document, which comes back as the second item of the
                        // ciclomotore output.
                        dtl.pdf = pdf;
                        DettaglioCiclomotoreComproprietariResponseType response = c.dettaglioCiclomotoreComproprietari(dtl);
                        // If the first item is null, nothing else is read and all properties
                        // remain empty strings.
                        if (response.Items[0] != null)
                        {
                            if (NomeNodo(response.Items[0].ToString()) == "ErrorType")
                            {
                                ErrorType error = (ErrorType)response.Items[0];
                                // Of each error array, only the first entry is copied.
                                CodiceErrore = error.codiceErrore[0];
                                DescrizioneErrore = error.descrizioneErrore[0];
                            }
                            else
                            {
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                // The reply is cast to the ciclomotore owner output, and its first
                                // item is taken as the owner block. A reply of another type raises
                                // InvalidCastException, which reaches the catch below.
                                DettaglioCiclomotoreComproprietariOutputType DatiCiclomotore = (DettaglioCiclomotoreComproprietariOutputType)response.Items[0];
                                DatiCiclomotoreComproprietariOutputType DatiComproprietari = (DatiCiclomotoreComproprietariOutputType)DatiCiclomotore.Items[0];
                                if (DatiComproprietari.datiProprietario.Item != null)
                                {
                                    if (NomeNodo(DatiComproprietari.datiProprietario.Item.ToString()) == "PersonaFisicaType")
                                    {
                                        PersonaFisicaType Proprietario = (PersonaFisicaType)DatiComproprietari.datiProprietario.Item;
                                        Cognome = Proprietario.anagrafica.cognome;
                                        Nome = Proprietario.anagrafica.nome;
                                        // A value four characters long is taken as a year alone
                                        // and given 1 January, so "1985" becomes "01/01/1985". Any
                                        // other value is parsed with Convert.ToDateTime and
                                        // formatted as dd/MM/yyyy.
                                        if (Proprietario.anagrafica.Item.ToString().Length == 4)
                                        {
                                            DataNascita = "01/01/" + Proprietario.anagrafica.Item.ToString();
                                        }
                                        else
                                        {
                                            DataNascita = Convert.ToDateTime(Proprietario.anagrafica.Item).ToString("dd/MM/yyyy");
                                        }
                                        CodiceFiscale = Proprietario.anagrafica.codiceFiscale;
                                        // Sex is derived only from 16-character codes.
                                        // GiornoNascita above 40 gives F, e.g. 52 gives F and 12
                                        // gives M, while exactly 40 gives M. A code of other
                                        // length leaves Sesso empty.
                                        if (Proprietario.anagrafica.codiceFiscale.Length == 16)
                                        {
                                            if (Proprietario.anagrafica.codiceFiscale.GiornoNascita() > 40)
                                            {
                                                Sesso = "F";
                                            }
                                            else
                                            {
                                                Sesso = "M";
                                            }
                                        }
                                        // An Italian place fills comune and province, and a
                                        // foreign place fills country code and locality. A place
                                        // of neither type leaves the birth fields empty.
                                        if (NomeNodo(Proprietario.anagrafica.luogoNascita.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            LuogoItalianoOutputType Item = (LuogoItalianoOutputType)Proprietario.anagrafica.luogoNascita.Item;
                                            ComuneNascita = Item.descrizioneComune;
                                            ProvinciaNascita = Item.siglaProvincia;
                                            StatoNascita = "";
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = "";
                                            CodISTATNascita = "";
                                        }
                                        else if (NomeNodo(Proprietario.anagrafica.luogoNascita.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            LuogoEsteroOutputType Item = (LuogoEsteroOutputType)Proprietario.anagrafica.luogoNascita.Item;
                                            ComuneNascita = "";
                                            ProvinciaNascita = "";
                                            StatoNascita = Item.codiceInternazionaleEstero;
                                            CAPNascita = "";
                                            CodiceCatastaleNascita = "";
                                            LocalitaEsteraNascita = Item.localitaEstera;
                                            CodISTATNascita = "";
                                        }

                                        DatiResidenzaType res = Proprietario.residenza;
                                        // The element-name list says which choice each res.Items
                                        // entry holds; this file uses the ItemsChoiceType1
                                        // enumeration. For an Italian residence, Items[1] is read
                                        // as the comune and Items[0] as the province, so the code
                                        // depends on that order in the reply.
                                        if (res.ItemsElementName.Contains(ItemsChoiceType1.comuneResidenza))
                                        {
                                            ComuneResidenza = res.Items[1].ToString();
                                            ProvinciaResidenza = res.Items[0].ToString();
                                            StatoResidenza = "";
                                            CapResidenza = "";
                                            CodiceCatastaleResidenza = "";
                                        }
                                        else if (res.ItemsElementName.Contains(ItemsChoiceType1.datiResidenzaEstera))
                                        {
                                            // A foreign residence is read from the first item and
                                            // fills locality and country code only.
                                            LuogoEsteroOutputType Item = (LuogoEsteroOutputType)res.Items[0];
                                            LocalitaEsteraResidenza = Item.localitaEstera;
                                            StatoResidenza = Item.codiceInternazionaleEstero;
                                        }
                                        // The address is copied whichever residence branch ran,
                                        // including when neither did.
                                        IndirizzoResidenza = res.indirizzoResidenza;
                                    }
                                    else if (NomeNodo(DatiComproprietari.datiProprietario.Item.ToString()) == "PersonaGiuridicaType")
                                    {
                                        // For a legal person, the company name lands in Cognome
                                        // and the tax or VAT number in CodiceFiscale; Nome, Sesso
                                        // and the birth fields stay empty.
                                        PersonaGiuridicaType Proprietario = (PersonaGiuridicaType)DatiComproprietari.datiProprietario.Item;
                                        Cognome = Proprietario.denominazionePersonaGiuridica;
                                        CodiceFiscale = Proprietario.codiceFiscalePartitaIVA;
                                        // The seat, Italian or foreign, fills the residence
                                        // fields.
                                        if (NomeNodo(Proprietario.Item.ToString()) == "LuogoItalianoOutputType")
                                        {
                                            LuogoItalianoOutputType Item = (LuogoItalianoOutputType)Proprietario.Item;
                                            ComuneResidenza = Item.descrizioneComune;
                                            ProvinciaResidenza = Item.siglaProvincia;
                                        }
                                        else if (NomeNodo(Proprietario.Item.ToString()) == "LuogoEsteroOutputType")
                                        {
                                            LuogoEsteroOutputType Item = (LuogoEsteroOutputType)Proprietario.Item;
                                            LocalitaEsteraResidenza = Item.localitaEstera;
                                            StatoResidenza = Item.codiceInternazionaleEstero;
                                        }
                                        IndirizzoResidenza = Proprietario.indirizzo;
                                    }
                                }

                                // The model is read from datiAggiuntiviCiclomotore only when that
                                // block is present.
                                if (DatiComproprietari.datiAggiuntiviCiclomotore != null)
                                {
                                    Modello = DatiComproprietari.datiAggiuntiviCiclomotore.modello;
                                }
                                // The document bytes are the second item of the ciclomotore
                                // output. They become PDF_Base64 and are also written under
                                // PDF_VISURE in the startup folder, which is created if absent.
                                if (pdf && DatiCiclomotore.Items[1] != null)
                                {
                                    PDF_Base64 = Convert.ToBase64String((byte[])DatiCiclomotore.Items[1]);
                                    System.IO.Directory.CreateDirectory(Application.StartupPath + "/PDF_VISURE");
                                    // Plate plus a fresh GUID makes every saved file name unique,
                                    // so repeat lookups of the same plate never overwrite an
                                    // earlier file.
                                    System.IO.File.WriteAllBytes(Application.StartupPath + "/PDF_VISURE/" + Targa + "_" + System.Guid.NewGuid().ToString() + ".pdf", (byte[])DatiCiclomotore.Items[1]);
                                }
                            }
                        }
                    }
                }
                finally
                {
                    // Runs after the scope is disposed, on success and on failure alike.
                    c.Chiudi();
                }
            }
            catch (Exception ex)
            {
                Log.Error(ex.Message + "\n\n" + ex.StackTrace);
                // The bare throw rethrows the same exception after logging, so callers keep its
                // type and stack.
                throw;
            }
        }

        private string NomeNodo(string str)
        {
            // Returns the text after the last dot, e.g. "X.Y.ErrorType" gives "ErrorType"; the
            // type checks above compare against these short names.
            return str.Split('.').Last().ToString();
        }

    }
}
