/*
 * Tests that call the program's code in-process: splitting the command line, services returning
 * null when the server cannot be reached, and Punti answering "0|" on failures.
 */
using Newtonsoft.Json.Linq;
using UranoMCTC.Models;
using UranoMCTC.Service;
using Xunit;

namespace UranoMCTC.Tests
{
    [Collection("StandIns")]
    public class RuleTests
    {
        readonly StandIns s;

        public RuleTests(StandIns s) { this.s = s; }

        [Fact]
        public void CommandLine_SplitsIntoFourFields_AndTurnsSectionSignsBackIntoBars()
        {
            // The two arguments are joined with a space, which is why the payload ends in ";
            // RIMORCHIO".
            var campi = frmMain.LeggiRigaComando(new[] { "/T|http://h/;a;b;c;d|VISURE|AB123CD;MOTOVEICOLO§XY999ZZ;", "RIMORCHIO" });
            Assert.Equal(new[] { "/T", "http://h/;a;b;c;d", "VISURE", "AB123CD;MOTOVEICOLO|XY999ZZ; RIMORCHIO" }, campi);
            Assert.Equal(new[] { "/T", "u", "PUNTIO" }, frmMain.LeggiRigaComando(new[] { "/T|u|PUNTIO" }));
        }

        [Fact]
        public void Services_GiveNullWhenTheCallFails()
        {
            // Port 1 on the loopback is expected to have no listener, so every call fails to
            // connect.
            var spento = "http://127.0.0.1:1/";
            Assert.Null(new SchedaEnteService(spento, "t").ControllaAggiornamentoUranoMCTC("20260101"));
            Assert.Null(new TabellaTemporaneaService(spento, "t").InserisciRecordTabellaTemporanea(new TabellaTemporanea()));
            Assert.Null(new VerbaliService(spento, "t").VisureMCTC_WS(new InfoVisura()));
            Assert.Null(new ReportService(spento, "t").CaricaFileVisuraPDF(new JObject()));
        }

        [Fact]
        public void Punti_AnswersZeroBarOnABadFileOrAWrongLogin()
        {
            // FtpHost is pointed at the fixture's FTP server for this test process only.
            Properties.Settings.Default["FtpHost"] = "ftp://127.0.0.1:" + s.PortaFtp;
            Assert.StartsWith("0|", new Punti().UploadPuntiI(new DatiUpload { Username = "mctc", Password = "mctc", FilePuntiI = "non base64!" }));
            // The password "errata" is wrong for the FTP server, which StandIns starts with the
            // mctc user.
            Assert.StartsWith("0|", new Punti().DownloadPuntiO(new DatiDownload { Username = "mctc", Password = "errata" }));
        }
    }
}
