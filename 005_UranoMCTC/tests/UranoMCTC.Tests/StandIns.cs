/*
 * An xUnit collection fixture shared by every class in the "StandIns" collection. Its constructor
 * starts an FTP shell script and a Python Web API server on ports found free, waits until both
 * accept connections, and then writes UranoMCTC.exe.config next to the tests from the source
 * App.config with the FTP host replaced. Dispose kills both processes and deletes their temporary
 * data folders.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Net;
using System.Net.Sockets;
using System.Threading;
using Xunit;

namespace UranoMCTC.Tests
{
    /// <summary>
    /// Starts the FTP and Web API stand-ins of stubs/ on free ports, each over a new folder, and
    /// points UranoMCTC.exe.config's FtpHost at the FTP one.
    /// </summary>
    public sealed class StandIns : IDisposable
    {
        /// <summary>
        /// Each field gets its own new temp folder with a GUID in its name.
        /// </summary>
        public readonly string Ftp = NuovaCartella(), Api = NuovaCartella();
        public readonly int PortaFtp = PortaLibera(), PortaApi = PortaLibera();
        public string UrlApi => "http://127.0.0.1:" + PortaApi + "/";
        readonly Process ftp, api;

        public StandIns()
        {
            // The code walks up from the test output folder to the one holding Enterprise.sln; the
            // script paths and App.config are relative to it.
            var radice = AppDomain.CurrentDomain.BaseDirectory;
            while (!File.Exists(Path.Combine(radice, "Enterprise.sln"))) radice = Path.GetDirectoryName(radice);
            ftp = Avvia("sh", $"\"{radice}/stubs/PuntiFtp/puntiftp.sh\" \"{Ftp}\" {PortaFtp}");
            api = Avvia("python3", $"\"{radice}/stubs/UranoWebApi/uranowebapi.py\" --dati \"{Api}\" --porta {PortaApi} --utente operatore:segreta");
            Attendi(PortaFtp);
            Attendi(PortaApi);
            File.WriteAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UranoMCTC.exe.config"),
                File.ReadAllText(Path.Combine(radice, "005_UranoMCTC/src/App.config")).Replace("ftp://ftp.dtt", "ftp://127.0.0.1:" + PortaFtp));
        }

        public static Process Avvia(string programma, string argomenti) =>
            Process.Start(new ProcessStartInfo(programma, argomenti) { UseShellExecute = false });

        static string NuovaCartella() => Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "urano-" + Guid.NewGuid())).FullName;

        static int PortaLibera()
        {
            // Port 0 makes the system pick an unused port, and the listener is stopped at once so
            // the child process can bind to it.
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            var porta = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return porta;
        }

        static void Attendi(int porta)
        {
            // Up to 100 tries, 100 ms apart, which is about 10 seconds before the timeout.
            for (int i = 0; i < 100; i++)
            {
                try { using (new TcpClient("127.0.0.1", porta)) return; }
                catch (SocketException) { Thread.Sleep(100); }
            }
            throw new TimeoutException("stand-in on port " + porta + " did not start");
        }

        public void Dispose()
        {
            // Both processes are killed before the folders they write to are deleted.
            ftp.Kill();
            api.Kill();
            ftp.WaitForExit();
            api.WaitForExit();
            Directory.Delete(Ftp, true);
            Directory.Delete(Api, true);
        }
    }

    [CollectionDefinition("StandIns")]
    public class StandInsCollection : ICollectionFixture<StandIns> { }
}
