using Newtonsoft.Json.Linq;
using System;
using UranoMCTC.Models;
using UranoMCTC.Service;

namespace UranoMCTC
{
    public partial class frmMain
    {
        /// <summary>
        /// The payload holds "TARGA;TIPOVEICOLO" records separated by "|". Each plate is looked up
        /// and sent to the Web API (VISURE), or its owner's PDF (which the look-up writes to
        /// PDF_VISURE) is sent (VISUREPDF); a plate with an error is logged and the next one goes on.
        /// </summary>
        partial void RichiestaVisure(string payload, bool pdf)
        {
            foreach (var voce in payload.Split(new[] { '|' }, StringSplitOptions.RemoveEmptyEntries))
            {
                var campi = voce.Split(';');
                var richiesta = new DatiRichiestaVisura { Username = utenteMctc, Password = passwordMctc, Targa = campi[0].Trim(), TipoVeicolo = campi.Length > 1 ? campi[1].Trim() : "" };
                if (richiesta.Targa == "")
                {
                    Scrivi("Targa mancante: " + voce);
                    continue;
                }
                try
                {
                    var infoVisura = pdf ? new Visure().RichiestaPDFVisureMCTC(richiesta) : new Visure().RichiestaVisureMCTC(richiesta);
                    infoVisura.Targa = richiesta.Targa;
                    if (infoVisura.CodiceErrore != "")
                    {
                        Scrivi(richiesta.Targa + " - " + infoVisura.CodiceErrore + ": " + infoVisura.DescrizioneErrore);
                        continue;
                    }
                    HttpResponseCustom risposta;
                    if (pdf)
                    {
                        risposta = new ReportService(urlWebApi, tokenWebApi).CaricaFileVisuraPDF(new JObject { ["Targa"] = richiesta.Targa, ["PDF_Base64"] = infoVisura.PDF_Base64 });
                    }
                    else
                    {
                        risposta = new VerbaliService(urlWebApi, tokenWebApi).VisureMCTC_WS(infoVisura);
                    }
                    Scrivi(richiesta.Targa + (risposta != null && risposta.Success ? " - visura inviata: " + infoVisura.Cognome + " " + infoVisura.Nome : " - invio della visura non riuscito"));
                }
                catch (Exception ex)
                {
                    Scrivi(richiesta.Targa + " - errore: " + ex.Message);
                }
            }
        }
    }
}
