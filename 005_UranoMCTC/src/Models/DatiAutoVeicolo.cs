/*
 * Looks up a vehicle by plate through a SOAP client and keeps only the service's error code and
 * description. The constructor forces TLS 1.2 and sends one dettaglioAutoveicoloBase call inside
 * an OperationContextScope that carries a credential header. NomeNodo then separates an ErrorType
 * reply from a data reply. The client is closed in a finally block, and failures are logged and
 * replaced by a new exception.
 */
using Serilog;
using System;
using System.Linq;
using System.Net;
using System.Net.Security;
using System.Security.Cryptography.X509Certificates;
using System.ServiceModel;
using System.Windows.Forms;
using UranoMCTC.dettaglioAutoveicoloCoClient;

namespace UranoMCTC.Models
{
    public class DatiAutoVeicolo
    {
        public string Marca { get; set; }
        public string Modello { get; set; }
        /// <summary>
        /// Both error properties stay null when the first response item is null. A data reply sets
        /// them to empty strings, and an ErrorType reply sets them to its first code and
        /// description.
        /// </summary>
        public string CodiceErrore { get; set; }
        public string DescrizioneErrore { get; set; }


        public DatiAutoVeicolo(string Targa, string Username, string Password)
        {
            try
            {
                ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12;
                dettaglioAutoVeicoloClient.dettaglioAutoveicoloBaseClient c = new dettaglioAutoVeicoloClient.dettaglioAutoveicoloBaseClient();
                try
                {
                    using (OperationContextScope scope = new OperationContextScope(c.InnerChannel))
                    {
                        // The scope makes this client's channel the current operation context. The
                        // header added here therefore goes out with the dettaglioAutoveicoloBase
                        // call, which must stay inside the using block.
                        OperationContext.Current.OutgoingMessageHeaders.Add(new SecurityHeader(Username, Password));
                        dettaglioAutoVeicoloClient.TargaType tg = new dettaglioAutoVeicoloClient.TargaType();
                        tg.numeroTarga = Targa;
                        dettaglioAutoVeicoloClient.DettaglioAutoveicoloBaseType dtl = new dettaglioAutoVeicoloClient.DettaglioAutoveicoloBaseType();
                        dtl.dettaglioAutoveicoloBaseInput = new dettaglioAutoVeicoloClient.DettaglioAutoveicoloBaseInputType();
                        dtl.dettaglioAutoveicoloBaseInput.Item = tg;
                        dtl.login = new dettaglioAutoVeicoloClient.LoginType();
                        dtl.pdf = false;
                        dettaglioAutoVeicoloClient.DettaglioAutoveicoloBaseResponseType response = c.dettaglioAutoveicoloBase(dtl);
                        if (response.Items[0] != null)
                        {
                            if (NomeNodo(response.Items[0].ToString()) == "ErrorType")
                            {
                                dettaglioAutoVeicoloClient.ErrorType error = (dettaglioAutoVeicoloClient.ErrorType)response.Items[0];
                                CodiceErrore = error.codiceErrore[0];
                                DescrizioneErrore = error.descrizioneErrore[0];
                            }
                            else
                            {
                                CodiceErrore = "";
                                DescrizioneErrore = "";

                                dettaglioAutoVeicoloClient.DatiVeicoloBaseOutputType DatiVeicolo = (dettaglioAutoVeicoloClient.DatiVeicoloBaseOutputType)((dettaglioAutoVeicoloClient.DettaglioVeicoloBaseOutputType)response.Items[0]).Items[0];

                            }
                        }
                    }
                }
                finally
                {
                    c.Chiudi();
                }
            }
            catch (Exception ex)
            {
                Log.Error(ex.Message + "\n\n" + ex.StackTrace);
                // The caught exception is logged first because the exception thrown here carries
                // no message and no inner exception.
                throw new Exception();
            }
        }

        private string NomeNodo(string str)
        {
            // Keeps the text after the last dot, e.g. "A.B.ErrorType" gives "ErrorType"; a string
            // with no dot comes back whole.
            return str.Split('.').Last().ToString();
        }

    }
}
