/*
 * Posts two kinds of MCTC request under the inherited Url, each with the inherited Token as a
 * Bearer header: a visura query serialized from InfoVisura, and a set of IDs and municipalities
 * serialized from ComuniAnagraficaMCTC. Both block on the reply, deserialize its body into
 * HttpResponseCustom, and return null on any exception.
 */
using System;
using UranoMCTC.Models;
using System.Net.Http;
using Newtonsoft.Json;
using System.Net.Http.Headers;
using System.Text;

namespace UranoMCTC.Service
{
    class VerbaliService : BaseService
    {
        public VerbaliService(string urlstr, string tkn) : base(urlstr, tkn) { }

        public VerbaliService(string urlstr, object obj, string tkn) : base(urlstr, obj, tkn) { }

        /// <summary>
        /// Sends the InfoVisura as JSON to VisureMCTC_WS and returns the server's reply; null means
        /// the request, the read or the parse failed.
        /// </summary>
        public HttpResponseCustom VisureMCTC_WS(InfoVisura infoVisura)
        {
            try
            {
                var uri = new Uri(Url + "VisureMCTC_WS");

                using (HttpClient client = new HttpClient())
                {
                    // Assegno il token all'autenticazione
                    client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", Token);

                    var httpContent = new StringContent(infoVisura.ToJson(), Encoding.UTF8, "application/json");

                    using (HttpResponseMessage response = client.PostAsync(uri, httpContent).Result)
                    {
                        // The body is deserialized whatever the HTTP status, so an error page that
                        // is not JSON throws and ends in the null return below.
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

        /// <summary>
        /// Inserisce ID e Comuni per creazion eAnagrafica
        /// </summary>
        /// <param name="comuniAnagrafica"></param>
        /// <returns></returns>
        public HttpResponseCustom InserisciIDComuniAnagraficaMCTC(ComuniAnagraficaMCTC comuniAnagrafica)
        {
            try
            {
                var uri = new Uri(Url + "InserisciIDComuniAnagraficaMCTC");

                using (HttpClient client = new HttpClient())
                {
                    // Assegno il token all'autenticazione
                    client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", Token);

                    // The payload comes from ComuniAnagraficaMCTC.ToJson; the endpoint name is
                    // appended directly to Url, which must therefore end with a separator.
                    var httpContent = new StringContent(comuniAnagrafica.ToJson(), Encoding.UTF8, "application/json");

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
