/*
 * Posts a visura PDF upload, given as a JSON object, to the CaricaFileVisuraPDF endpoint under the
 * inherited Url, with the inherited Token as a Bearer header, and maps the JSON reply onto
 * HttpResponseCustom; any failure yields null instead of an exception.
 */
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using UranoMCTC.Models;

namespace UranoMCTC.Service
{
    class ReportService : BaseService
    {
        public ReportService(string urlstr, string tkn) : base(urlstr, tkn) { }

        public ReportService(string urlstr, object obj, string tkn) : base(urlstr, obj, tkn) { }

        /// <summary>
        /// Carica file visura.
        /// </summary>
        /// <param name="jObj"></param>
        /// <returns></returns>
        public HttpResponseCustom CaricaFileVisuraPDF(JObject jObj)
        {
            try
            {
                // The endpoint name is appended to Url by plain concatenation, so Url must already
                // end with a path separator.
                var uri = new Uri(Url + "CaricaFileVisuraPDF");

                using (HttpClient client = new HttpClient())
                {
                    // Assegno il token all'autenticazione
                    client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", Token);

                    var httpContent = new StringContent(jObj.ToString(), Encoding.UTF8, "application/json");

                    // Blocks on .Result until the reply arrives; the body is deserialized whatever
                    // the HTTP status code.
                    using (HttpResponseMessage response = client.PostAsync(uri, httpContent).Result)
                    {
                        HttpResponseCustom result = JsonConvert.DeserializeObject<HttpResponseCustom>(response.Content.ReadAsStringAsync().Result);

                        return result;
                    }
                }
            }
            catch (Exception ex)
            {
                return null;
            }
        }
    }
}
