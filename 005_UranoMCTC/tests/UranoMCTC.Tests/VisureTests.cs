/*
 * Fixture and tests for the vehicle lookups. VisureAvviate starts the INFOWS Python server on a
 * free port and moves the service endpoints of the config to that port. It then runs one VISURE
 * and one VISUREPDF launch and keeps their log text and the Visure.json records the Web API
 * received. The launches wait for Esegui, called from each VisureTests constructor, because the
 * StandIns fixture writes the config file first; the first call does the work and later calls
 * return at once. The tests only read the saved logs and records.
 */
using System;
using System.IO;
using System.Diagnostics;
using System.Linq;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using System.Xml.Linq;
using Newtonsoft.Json.Linq;
using Xunit;

namespace UranoMCTC.Tests
{
    /// <summary>
    /// Starts the INFOWS stand-in (stubs/InfoWs) on a free port, points the endpoints of
    /// UranoMCTC.exe.config at it, and runs one VISURE and one VISUREPDF launch as PeldeRel writes
    /// them, once for all the tests.
    /// </summary>
    public sealed class VisureAvviate : IDisposable
    {
        /// <summary>
        /// Set by Esegui, each to the log text of one launch.
        /// </summary>
        public string LogVisure, LogPdf;
        /// <summary>
        /// Stays null until Esegui has run, and also serves as its done flag.
        /// </summary>
        public JArray Inviate;
        readonly string cartella = AppDomain.CurrentDomain.BaseDirectory;
        readonly Process infows;
        readonly int porta;
        /// <summary>
        /// The system.serviceModel element of the source App.config, with its endpoint addresses
        /// moved to the chosen port.
        /// </summary>
        readonly XElement servizi;

        public VisureAvviate()
        {
            // Same walk up to the folder holding Enterprise.sln as in StandIns.
            var radice = cartella;
            while (!File.Exists(Path.Combine(radice, "Enterprise.sln"))) radice = Path.GetDirectoryName(radice);
            // Port 0 lets the system pick a free port, which is read back and released for the
            // Python server.
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            porta = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            infows = StandIns.Avvia("python3", $"\"{radice}/stubs/InfoWs/infows.py\" --porta {porta}");
            servizi = XDocument.Load(Path.Combine(radice, "005_UranoMCTC/src/App.config")).Root.Element("system.serviceModel");
            // Every endpoint address containing ":8094/" is moved to the chosen port.
            foreach (var a in servizi.Descendants("endpoint").Attributes("address"))
                a.Value = a.Value.Replace(":8094/", ":" + porta + "/");
            // Polls up to 100 times, 100 ms apart, and goes on without an error if the port never
            // opens.
            for (int i = 0; i < 100 && !Aperta(); i++) Thread.Sleep(100);
        }

        bool Aperta()
        {
            try { using (new TcpClient("127.0.0.1", porta)) return true; }
            catch (SocketException) { return false; }
        }

        /// <summary>The launches, after the StandIns fixture has written UranoMCTC.exe.config.</summary>
        public void Esegui(StandIns s)
        {
            // xUnit builds a VisureTests instance for every test, so only the first call launches
            // anything.
            if (Inviate != null) return;
            var config = XDocument.Load(Path.Combine(cartella, "UranoMCTC.exe.config"));
            // The service section of the config written by StandIns is swapped for the rewritten
            // one, and the rest of that file is kept.
            config.Root.Elements("system.serviceModel").Remove();
            config.Root.Add(servizi);
            config.Save(Path.Combine(cartella, "UranoMCTC.exe.config"));
            // The UserPunti field carries the Web API login operatore/segreta and urano/urano2024
            // in the last two places.
            var riga = "/LAUNCH_TOKEN_PLACEHOLDER|" + s.UrlApi + ";operatore;segreta;urano;urano2024|";
            // Six plate;type pairs separated by "§", which LeggiRigaComando turns back into "|".
            LogVisure = Avvia(riga + "VISURE|AB123CD;AUTOVEICOLO§X1234Y;CICLOMOTORE§ZZ999ZZ;MOTOVEICOLO§XA123BC;RIMORCHIO§Y5678Z;CICLOMOTORE§CD67890;MOTOVEICOLO");
            // A raw "|" also survives here, because the command line splits into at most four
            // fields.
            LogPdf = Avvia(riga + "VISUREPDF|AB12345;MOTOVEICOLO|QQ000QQ;RIMORCHIO");
            // Visure.json holds the array of records the Web API accepted from both launches.
            Inviate = JArray.Parse(File.ReadAllText(Path.Combine(s.Api, "Visure.json")));
        }

        /// <summary>Runs UranoMCTC.exe with one command line and gives back what it logged.</summary>
        string Avvia(string riga)
        {
            // Same log-file slice as JobTests.Avvia: only what this launch appended to today's
            // file.
            var log = Path.Combine(cartella, "logs", "UranoTrasmMctc-" + DateTime.Now.ToString("yyyyMMdd") + ".txt");
            var inizio = File.Exists(log) ? new FileInfo(log).Length : 0;
            var p = StandIns.Avvia("mono", $"\"{Path.Combine(cartella, "UranoMCTC.exe")}\" \"{riga}\"");
            Assert.True(p.WaitForExit(60000), "UranoMCTC did not end");
            using (var f = new FileStream(log, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            {
                f.Position = inizio;
                return new StreamReader(f).ReadToEnd();
            }
        }

        /// <summary>
        /// Single throws when the plate is missing or was sent twice, so every lookup also checks
        /// that the plate was sent exactly once.
        /// </summary>
        public JToken Di(string targa) => Inviate.Single(v => (string)v["Targa"] == targa);

        public void Dispose()
        {
            infows.Kill();
            infows.WaitForExit();
        }
    }

    [Collection("StandIns")]
    public class VisureTests : IClassFixture<VisureAvviate>
    {
        readonly StandIns s;
        readonly VisureAvviate v;

        public VisureTests(StandIns s, VisureAvviate v)
        {
            // Runs the launches on first use; StandIns has already written the config by the time
            // it is passed in.
            v.Esegui(s);
            this.s = s;
            this.v = v;
        }

        [Fact]
        public void Visure_SendsOwnerLesseeAndLicence_OfEachPlate()
        {
            Assert.Contains("AB123CD - visura inviata: NOLEGGI ITALIA SPA", v.LogVisure);
            var auto = v.Di("AB123CD");
            Assert.Equal("FIAT PANDA", (string)auto["Modello"]);
            Assert.Equal("ROSSI", (string)auto["CognomeLocatario"]);
            Assert.Equal("1234567", (string)auto["PatenteNumeroLocatario"]);
            Assert.Equal("1234567", (string)v.Di("X1234Y")["PatenteNumero"]);
        }

        [Fact]
        public void VisurePdf_WritesTheOwnersPdf_AndSendsIt()
        {
            Assert.Contains("AB12345 - visura inviata: MULLER HANS", v.LogPdf);
            // The PDF is looked up in PDF_VISURE under the test output folder, by a name starting
            // with the plate and an underscore.
            var pdf = Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PDF_VISURE"), "AB12345_*.pdf");
            Assert.NotEmpty(pdf);
            Assert.StartsWith("%PDF", File.ReadAllText(pdf[0]));
            // The local PDF and the one the Web API stored must match byte for byte.
            Assert.Equal(File.ReadAllBytes(pdf[0]), File.ReadAllBytes(Path.Combine(s.Api, "PDF", "AB12345.pdf")));
        }

        [Fact]
        public void EachVehicleType_GoesToItsOwnService()
        {
            // the stand-in knows a plate only on the service of its vehicle type
            Assert.Equal("PIAGGIO CIAO", (string)v.Di("X1234Y")["Modello"]);
            Assert.Equal("RIMORCHIO AGRICOLO", (string)v.Di("XA123BC")["Modello"]);
        }

        [Fact]
        public void AMopedWithoutAdditionalData_IsSentWithoutItsModel()
        {
            // The moped record is still sent, with an empty model but the owner's data filled in.
            Assert.Equal("", (string)v.Di("Y5678Z")["Modello"]);
            Assert.Equal("ROSSI", (string)v.Di("Y5678Z")["Cognome"]);
        }

        [Fact]
        public void AnUnknownPlate_LogsItsError_AndTheNextOneGoesOn()
        {
            Assert.Contains("ZZ999ZZ - VEI01: Veicolo MOTOVEICOLO con targa ZZ999ZZ non presente in archivio", v.LogVisure);
            Assert.Contains("QQ000QQ - VEI01", v.LogPdf);
            // ZZ999ZZ fails, yet XA123BC, which comes after it in the same payload, is still sent.
            Assert.DoesNotContain(v.Inviate, i => (string)i["Targa"] == "ZZ999ZZ");
            Assert.Contains("XA123BC - visura inviata", v.LogVisure);
        }

        [Fact]
        public void TheLessee_IsFilled_WithItsResidence()
        {
            var auto = v.Di("AB123CD");
            Assert.Equal(new[] { "ROSSI", "MARIO", "M", "12/03/1975", "RSSMRA75C12H501X", "ROMA", "RM", "VIA APPIA NUOVA 10" },
                new[] { "Cognome", "Nome", "Sesso", "DataNascita", "CodiceFiscale", "ComuneResidenza", "ProvinciaResidenza", "IndirizzoResidenza" }
                    .Select(c => (string)auto[c + "Locatario"]));
        }

        [Fact]
        public void TheSex_IsReadFromTheTaxCode()
        {
            // XA123BC checks the lessee's sex, while X1234Y and CD67890 check the owner's.
            Assert.Equal("F", (string)v.Di("XA123BC")["SessoLocatario"]);
            Assert.Equal("M", (string)v.Di("X1234Y")["Sesso"]);
            Assert.Equal("F", (string)v.Di("CD67890")["Sesso"]);
        }

        [Fact]
        public void TheLicence_IsLookedUpByPersonData_WhenTheTaxCodeFindsNone()
        {
            var rimorchio = v.Di("XA123BC");
            Assert.Equal("MI", (string)rimorchio["ProvRilascioPatenteLocatario"]);
            Assert.Equal("7654321", (string)rimorchio["PatenteNumeroLocatario"]);
        }
    }
}
