/*
 * Sets up a Serilog logger that writes through an async sink to rolling text files in the logs
 * folder under the startup directory, then runs the Windows Forms message loop on the main form.
 */
using Serilog;
using System;
using System.Windows.Forms;

namespace UranoMCTC
{
    static class Program
    {
        /// <summary>
        /// Punto di ingresso principale dell'applicazione.
        /// </summary>
        [STAThread]
        static void Main()
        {
            // The rolling interval of one day adds the date after the hyphen in the file name;
            // each file is capped at 1073741824 bytes (1 GiB), at most ten files are kept, and
            // buffered false writes each event straight to disk.
            Log.Logger = new LoggerConfiguration()
                .WriteTo.Logger(x => x
                .WriteTo.Async(a => a.File(Application.StartupPath + "/logs/UranoTrasmMctc-.txt", outputTemplate: "{Timestamp:yyyy-MM-dd HH:mm:ss.fff zzz} [{Level:u3}] {Message:lj}{NewLine}{Exception}", fileSizeLimitBytes: 1073741824, rollingInterval: RollingInterval.Day, buffered: false, shared: false, retainedFileCountLimit: 10))).CreateLogger();


            Application.EnableVisualStyles();
            Application.SetCompatibleTextRenderingDefault(false);
            Application.Run(new frmMain());
        }
    }
}
