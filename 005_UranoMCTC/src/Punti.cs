/*
 * Moves points data between the caller and an FTP server whose host comes from application
 * settings. The upload decodes a Base64 payload and writes it to PUNTI-I. The download reads
 * PUNTI-O and returns it Base64-encoded. Both methods take credentials from small data classes and
 * return a pipe-separated string: 1 with a result on success, or 0 with the exception message
 * after logging it.
 */
using Serilog;
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Net;

namespace UranoMCTC
{
    public class Punti
    {
        public string UploadPuntiI(DatiUpload dati)
        {
            try
            {
                var request = (FtpWebRequest)WebRequest.Create(Properties.Settings.Default.FtpHost + "/PUNTI-I");
                request.Credentials = new NetworkCredential(dati.Username, dati.Password);
                request.Method = WebRequestMethods.Ftp.UploadFile;

                // Invalid Base64 throws a FormatException, which the catch below turns into a "0|"
                // reply before any connection is opened.
                using (var fileStreamToUpload = new MemoryStream(Convert.FromBase64String(dati.FilePuntiI)))
                {
                    using (var requestStream = request.GetRequestStream())
                    {
                        fileStreamToUpload.CopyTo(requestStream);
                    }
                }

                // Success here only means that no exception was raised while the payload was
                // written to the request stream.
                return  "1|FileCaricato";
            }
            catch (Exception ex)
            {
                Log.Error(ex.Message + "\n\n" + ex.StackTrace);
                // The message may itself contain pipe characters, so callers should split only at
                // the first one.
                return "0|" + ex.Message;
            }
        }

        public string DownloadPuntiO(DatiDownload dati)
        {
            try
            {
                var downloadRequest = (FtpWebRequest)WebRequest.Create(Properties.Settings.Default.FtpHost + "/PUNTI-O");
                downloadRequest.Credentials = new NetworkCredential(dati.Username, dati.Password);
                downloadRequest.Method = WebRequestMethods.Ftp.DownloadFile;

                var resultbase64 = "";
                using (var downloadResponse = downloadRequest.GetResponse())
                using (var responseStream = downloadResponse.GetResponseStream())
                {
                    var result = new byte[] { };
                    using (var memStream = new MemoryStream())
                    {
                        // Buffering the whole response in memory is needed because Base64 encoding
                        // below works on one complete byte array.
                        responseStream.CopyTo(memStream);
                        result = memStream.ToArray();
                    }
                    // An empty remote file gives an empty string, so the reply is just "1|".
                    resultbase64 = Convert.ToBase64String(result);
                }

                return "1|" + resultbase64;
            }
            catch (Exception ex)
            {
                Log.Error(ex.Message + "\n\n" + ex.StackTrace);
                return "0|" + ex.Message;
            }
        }

    }

    public class DatiUpload
    {
        public string Username { get; set; }
        public string Password { get; set; }
        public string FilePuntiI { get; set; }
    }

    public class DatiDownload
    {
        public string Username { get; set; }
        public string Password { get; set; }
    }
}
