/*
 * Runs one job per launch with no user input. When the form is shown, the command line is split
 * into fields, and a background task then checks the launch token, logs in to the Web API with the
 * credentials in the second field, checks for a newer program and dispatches on the function name.
 * Every message goes to Serilog and to the text box through Scrivi, which hands the append to the
 * UI thread. Whatever the outcome, the task ends by starting tmrChiudi, whose tick closes the
 * form, and closing flushes the log.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Serilog;
using System;
using System.IO;
using System.Linq;
using System.Net.Http;
using System.Text;
using System.Threading.Tasks;
using System.Windows.Forms;
using UranoMCTC.Models;
using UranoMCTC.Service;

namespace UranoMCTC
{
    /// <summary>
    /// Started by PeldeRel with "/token|UserPunti|FUNZIONE[|payload]" (README): logs in to the Web
    /// API, checks for a newer program, runs the function and logs each step in the box, then
    /// closes.
    /// </summary>
    public partial class frmMain : Form
    {
        // The launch token as PeldeRel writes it.
        private const string TokenAvvio = "/LAUNCH_TOKEN_PLACEHOLDER";

        /// <summary>
        /// Set by Esegui from the UserPunti fields before any call reads them. urlWebApi must end
        /// with a slash, because Login and the services append paths to it.
        /// </summary>
        private string urlWebApi;
        /// <summary>
        /// Stays null when login fails, and Esegui then stops before any service is built.
        /// </summary>
        private string tokenWebApi;
        private string utenteMctc;
        private string passwordMctc;

        public frmMain()
        {
            InitializeComponent();
        }

        /// <summary>
        /// Splits the command line into token, UserPunti, function and payload; the payload keeps
        /// any "|" of its own, and the "§" that the VISURE launch writes for "|" turns back.
        /// </summary>
        internal static string[] LeggiRigaComando(string[] args)
        {
            // The arguments are joined with single spaces before splitting. For example,
            // ["/T|h;a;b;c;d|VISURE|AB123CD;MOTOVEICOLO§XY999ZZ;", "RIMORCHIO"] gives four fields,
            // the last being "AB123CD;MOTOVEICOLO|XY999ZZ; RIMORCHIO". "/T|u|PUNTIO" gives only
            // three fields.
            return string.Join(" ", args).Split(new[] { '|' }, 4).Select(c => c.Replace("§", "|")).ToArray();
        }

        private void frmMain_Shown(object sender, EventArgs e)
        {
            // Skip(1) drops the program path, which GetCommandLineArgs puts first.
            var campi = LeggiRigaComando(Environment.GetCommandLineArgs().Skip(1).ToArray());
            // The blocking HTTP and FTP work runs on a pool thread so the form keeps handling
            // messages; Scrivi and the timer start get back to the UI thread themselves.
            Task.Run(() => Esegui(campi));
        }

        private void Esegui(string[] campi)
        {
            try
            {
                // Split always returns at least one string, so an empty command line reaches this
                // check and is logged as a bad token.
                if (campi[0] != TokenAvvio)
                {
                    Scrivi("Token di avvio non valido");
                    return;
                }
                // Requiring a third field also guarantees that campi[2] exists for the switch
                // below. For example, "url;operatore;segreta;mctc;mctc" gives the Web API base,
                // the login operatore/segreta, and mctc/mctc for the PUNTI functions.
                var utente = campi.Length > 2 ? campi[1].Split(';') : new string[0];
                if (utente.Length < 5)
                {
                    Scrivi("Riga di comando non valida: UserPunti o funzione mancante");
                    return;
                }
                urlWebApi = utente[0];
                utenteMctc = utente[3];
                passwordMctc = utente[4];
                tokenWebApi = Login(utente[1], utente[2]);
                if (tokenWebApi == null)
                {
                    Scrivi("Accesso alla Web API non riuscito");
                    return;
                }
                // A failed check, or the news of a newer version, is only logged; the function
                // still runs.
                ControllaAggiornamento();
                // Without a fourth field the payload is "", which PuntiO does not read.
                string payload = campi.Length > 3 ? campi[3] : "";
                switch (campi[2])
                {
                    case "PUNTII":
                        PuntiI(payload);
                        break;
                    case "PUNTIO":
                        PuntiO();
                        break;
                    case "VISURE":
                        RichiestaVisure(payload, false);
                        break;
                    case "VISUREPDF":
                        RichiestaVisure(payload, true);
                        break;
                    default:
                        Scrivi("Funzione sconosciuta: " + campi[2]);
                        break;
                }
            }
            catch (Exception ex)
            {
                // Anything thrown by the steps above ends the job here, and the finally block
                // below still runs.
                Log.Error(ex.Message + "\n\n" + ex.StackTrace);
                Scrivi("Errore: " + ex.Message);
            }
            finally
            {
                // This runs on every exit, including the early returns above, so each launch logs
                // its end and then closes. BeginInvoke queues the timer start on the UI thread
                // without waiting for it.
                Scrivi("Fine elaborazione");
                BeginInvoke(new Action(tmrChiudi.Start));
            }
        }

        /// <summary>
        /// The Web API's login: its OperatoriToken carries the Bearer token of the services.
        /// </summary>
        private string Login(string nome, string password)
        {
            try
            {
                using (HttpClient client = new HttpClient())
                {
                    // The body is the JSON of LoginRequest, sent as UTF-8.
                    var httpContent = new StringContent(new LoginRequest(nome, password).ToJson(), Encoding.UTF8, "application/json");

                    // This blocks on the async calls with .Result. Esegui calls it from a pool
                    // thread, not from the UI thread.
                    using (HttpResponseMessage response = client.PostAsync(new Uri(urlWebApi + "login"), httpContent).Result)
                    {
                        HttpResponseCustom result = JsonConvert.DeserializeObject<HttpResponseCustom>(response.Content.ReadAsStringAsync().Result);

                        // Any failure gives null: a thrown HTTP or JSON error, an empty body, or
                        // Success false. Otherwise Data must be a JSON object shaped as
                        // OperatoriToken.
                        return result != null && result.Success ? ((JObject)result.Data).ToObject<OperatoriToken>().Token : null;
                    }
                }
            }
            catch (Exception ex)
            {
                Log.Error(ex.Message + "\n\n" + ex.StackTrace);
                return null;
            }
        }

        /// <summary>
        /// Asks whether a program newer than this one's date is out; when none is, tells the Web
        /// API that this station has the update.
        /// </summary>
        private void ControllaAggiornamento()
        {
            var servizio = new SchedaEnteService(urlWebApi, tokenWebApi);
            // The date is the executable's last write time; for example, a file last written on 1
            // January 2026 sends "20260101".
            var risposta = servizio.ControllaAggiornamentoUranoMCTC(File.GetLastWriteTime(Application.ExecutablePath).ToString("yyyyMMdd"));
            if (risposta == null || !risposta.Success)
            {
                Scrivi("Controllo aggiornamento non riuscito");
            }
            else if (Convert.ToBoolean(risposta.Data))
            {
                // Data true means a newer program exists, and in that case nothing is registered.
                Scrivi("È disponibile una versione più recente di UranoMCTC");
            }
            else
            {
                // Registration is reached only when the check succeeded and reported no newer
                // version.
                var settato = servizio.SettaPrimaVoltaFattoAggiornaUranoMctc();
                Scrivi(settato != null && settato.Success ? "UranoMCTC è aggiornato" : "Registrazione aggiornamento non riuscita");
            }
        }

        private void PuntiI(string payload)
        {
            var esito = new Punti().UploadPuntiI(new DatiUpload { Username = utenteMctc, Password = passwordMctc, FilePuntiI = payload });
            // esito is "1|text" on success and has another two-character prefix such as "0|" on
            // failure. Substring(2) drops the prefix either way, so "1|FileCaricato" logs
            // "PUNTI-I: FileCaricato".
            Scrivi((esito.StartsWith("1|") ? "PUNTI-I: " : "Invio PUNTI-I non riuscito: ") + esito.Substring(2));
        }

        /// <summary>
        /// Fetches PUNTI-O, puts its lines in the staging table (the first insert starts it afresh)
        /// and hands the file on; a failed step empties the staging table.
        /// </summary>
        private void PuntiO()
        {
            var esito = new Punti().DownloadPuntiO(new DatiDownload { Username = utenteMctc, Password = passwordMctc });
            if (!esito.StartsWith("1|"))
            {
                Scrivi("Scaricamento PUNTI-O non riuscito: " + esito.Substring(2));
                return;
            }
            var fileBase64 = esito.Substring(2);
            // The text is decoded from the base64 answer, and both CRLF and LF end a line, with
            // blank lines dropped. A two-line file gives righe.Length 2 and NumeroRiga values 1
            // and 2.
            var righe = Encoding.UTF8.GetString(Convert.FromBase64String(fileBase64)).Split(new[] { "\r\n", "\n" }, StringSplitOptions.RemoveEmptyEntries);
            var servizio = new TabellaTemporaneaService(urlWebApi, tokenWebApi);
            // One record object is reused, and each pass overwrites only NumeroRiga and Riga.
            var record = new TabellaTemporanea { Tabella = "PUNTIO" };
            HttpResponseCustom risposta = null;
            for (int i = 0; i < righe.Length; i++)
            {
                record.NumeroRiga = i + 1;
                record.Riga = righe[i];
                risposta = i == 0 ? servizio.InserisciRecordTabellaTemporanea(record) : servizio.InsertNoCancRecordTabellaTemporanea(record);
                // The loop stops at the first failed insert, leaving that failed answer in
                // risposta for the checks below.
                if (risposta == null || !risposta.Success)
                {
                    break;
                }
            }
            // The original base64 string, not the split lines, is handed on. This happens only if
            // every insert succeeded or if there were no lines, in which case the staging table is
            // not touched first.
            if (righe.Length == 0 || risposta != null && risposta.Success)
            {
                risposta = servizio.CaricaFilePuntiO(new JObject { ["FilePuntiO"] = fileBase64 });
            }
            if (risposta == null || !risposta.Success)
            {
                // Clean-up runs whether the inserts or the final upload failed.
                servizio.CancRecordTabellaTemporanea(record);
                Scrivi("Caricamento PUNTI-O non riuscito");
                return;
            }
            Scrivi("PUNTI-O caricato: " + righe.Length + " righe");
        }

        partial void RichiestaVisure(string payload, bool pdf);

        private void Scrivi(string testo)
        {
            Log.Information(testo);
            // Invoke waits until the UI thread has appended the line, so the box keeps the order
            // of the calls.
            Invoke(new Action(() => txtLog.AppendLine(testo)));
        }

        private void tmrChiudi_Tick(object sender, EventArgs e)
        {
            // The timer is stopped first so the tick does not fire again while the form closes.
            tmrChiudi.Stop();
            Close();
        }

        private void frmMain_FormClosed(object sender, FormClosedEventArgs e)
        {
            // Flushing writes out the buffered log lines before the process exits; the tests read
            // the log file once the process has ended.
            Log.CloseAndFlush();
        }
    }
}
