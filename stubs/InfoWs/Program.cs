// Stand-in for the motor registry's INFOWS SOAP services: starts InfoWsServer on 127.0.0.1.
// Usage: mono InfoWs.exe [port] [archive file]   (defaults: 8094, Archivio.xml beside the program)
using System;
using System.IO;
using System.Threading;

namespace InfoWs
{
    static class Program
    {
        static void Main(string[] args)
        {
            string port = args.Length > 0 ? args[0] : "8094";
            string archivio = args.Length > 1 ? args[1] : Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Archivio.xml");
            var server = new InfoWsServer($"http://127.0.0.1:{port}/", archivio);
            server.Start();
            Console.WriteLine($"INFOWS stand-in on http://127.0.0.1:{port}/ ({archivio})");
            Thread.Sleep(Timeout.Infinite);
        }
    }
}
