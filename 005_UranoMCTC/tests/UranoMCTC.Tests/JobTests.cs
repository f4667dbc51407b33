/*
 * End-to-end tests of the launch. Each test runs UranoMCTC.exe under mono with a command line
 * built against the servers of the shared StandIns fixture. It then reads only the part of today's
 * log file written by that run, and checks it together with the files the servers kept.
 */
using System;
using System.IO;
using System.Text;
using Xunit;

namespace UranoMCTC.Tests
{
    /// <summary>
    /// Each job from UranoMCTC.exe with a command line as PeldeRel writes it, against the
    /// stand-ins.
    /// </summary>
    [Collection("StandIns")]
    public class JobTests
    {
        /// <summary>
        /// Two lines, each ending in CRLF; PuntiO reports them as "2 righe".
        /// </summary>
        const string File1 = "AB123CD;RSSMRA80A01H501U;-5\r\nEF456GH;VRDLGU75B02F205X;-3\r\n";
        readonly StandIns s;

        public JobTests(StandIns s) { this.s = s; }

        string Avvia(string token, string funzione)
        {
            var cartella = AppDomain.CurrentDomain.BaseDirectory;
            var log = Path.Combine(cartella, "logs", "UranoTrasmMctc-" + DateTime.Now.ToString("yyyyMMdd") + ".txt");
            // Reading starts at the file's current length, so lines from earlier runs are skipped;
            // the start is 0 if the file does not exist yet.
            var inizio = File.Exists(log) ? new FileInfo(log).Length : 0;
            // The login operatore/segreta must match the --utente that StandIns passes to the Web
            // API server.
            var riga = token + "|" + s.UrlApi + ";operatore;segreta;mctc;mctc|" + funzione;
            var p = StandIns.Avvia("mono", $"\"{Path.Combine(cartella, "UranoMCTC.exe")}\" \"{riga}\"");
            Assert.True(p.WaitForExit(60000), "UranoMCTC did not end");
            // FileShare.ReadWrite lets the file open even if another handle still has it open for
            // writing.
            using (var f = new FileStream(log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            {
                f.Position = inizio;
                return new StreamReader(f).ReadToEnd();
            }
        }

        string Ricevuti() => File.ReadAllText(Path.Combine(s.Api, "ricevuti.jsonl"));

        [Fact]
        public void PuntiI_SendsThePayloadFileToTheFtpServer()
        {
            // The payload is File1 in base64, and the FTP folder must end up with the identical
            // text.
            var log = Avvia("/LAUNCH_TOKEN_PLACEHOLDER", "PUNTII|" + Convert.ToBase64String(Encoding.ASCII.GetBytes(File1)));
            Assert.Contains("PUNTI-I: FileCaricato", log);
            Assert.Equal(File1, File.ReadAllText(Path.Combine(s.Ftp, "PUNTI-I")));
        }

        [Fact]
        public void PuntiO_FetchesTheFileAndHandsItToTheWebApi()
        {
            // The file is placed in the FTP folder before the run so that DownloadPuntiO finds it.
            File.WriteAllText(Path.Combine(s.Ftp, "PUNTI-O"), File1);
            var log = Avvia("/LAUNCH_TOKEN_PLACEHOLDER", "PUNTIO");
            Assert.Contains("PUNTI-O caricato: 2 righe", log);
            Assert.Equal(File1, File.ReadAllText(Path.Combine(s.Api, "PUNTI-O.txt")));
            Assert.Contains("EF456GH;VRDLGU75B02F205X;-3", File.ReadAllText(Path.Combine(s.Api, "TabellaTemporanea.json")));
        }

        [Fact]
        public void EachStart_ChecksForUpdate_ThenAnUnknownFunctionIsLogged()
        {
            var log = Avvia("/LAUNCH_TOKEN_PLACEHOLDER", "NESSUNA");
            // This is the same yyyyMMdd string that ControllaAggiornamento builds from the
            // executable's write time.
            var data = File.GetLastWriteTime(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UranoMCTC.exe")).ToString("yyyyMMdd");
            Assert.Contains("/ControllaAggiornamentoUranoMCTC/" + data, Ricevuti());
            Assert.Contains("/SettaPrimaVoltaFattoAggiornaUranoMctc", Ricevuti());
            Assert.Contains("UranoMCTC è aggiornato", log);
            Assert.Contains("Funzione sconosciuta: NESSUNA", log);
        }

        [Fact]
        public void ABadTokenIsLogged_AndNothingIsCalled()
        {
            // The requests logged before and after must be equal, so a bad token makes no HTTP
            // call at all.
            var prima = File.Exists(Path.Combine(s.Api, "ricevuti.jsonl")) ? Ricevuti() : "";
            var log = Avvia("/ALTRO", "PUNTIO");
            Assert.Contains("Token di avvio non valido", log);
            Assert.Equal(prima, File.Exists(Path.Combine(s.Api, "ricevuti.jsonl")) ? Ricevuti() : "");
        }
    }
}
