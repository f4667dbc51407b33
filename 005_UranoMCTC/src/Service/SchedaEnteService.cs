/*
 * Calls two endpoints under the inherited Url with the inherited Token as a Bearer header: one
 * sends a date in the path to ask whether an update is needed, the other posts an empty JSON body
 * to mark a first-time action as done. Both block until the reply arrives, map its JSON body onto
 * HttpResponseCustom, and return null on any exception rather than throwing.
 */
using Newtonsoft.Json;
using System;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using UranoMCTC.Models;

namespace UranoMCTC.Service
{
    class SchedaEnteService : BaseService
    {
        public SchedaEnteService(string urlstr, string tkn) : base(urlstr, tkn) { }

        public SchedaEnteService(string urlstr, object obj, string tkn) : base(urlstr, obj, tkn) { }

        /// <summary>
        /// Controlla se l'ultima data modifica stampatore è più recente della data della sessione attiva.
        /// </summary>
        /// <param name="DataApp"></param>
        /// <returns></returns>
        public HttpResponseCustom ControllaAggiornamentoUranoMCTC(string DataApp)
        {
            try
            {
                // DataApp becomes a path segment as given: a '/' inside it would split it into
                // further segments, and a null DataApp leaves the path ending at the endpoint
                // name.
                var uri = new Uri(Url + "ControllaAggiornamentoUranoMCTC/" + DataApp);

                using (HttpClient client = new HttpClient())
                {
                    // Assegno il token all'autenticazione
                    client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", Token);

                    using (HttpResponseMessage response = client.GetAsync(uri).Result)
                    {
                        // The body is read as a string and deserialized whatever the HTTP status;
                        // a body that is not valid JSON throws and ends in the null return.
                        using (HttpContent content = response.Content)
                        {
                            // Deserializza il contenuto della Response
                            HttpResponseCustom result = JsonConvert.DeserializeObject<HttpResponseCustom>(content.ReadAsStringAsync().Result);

                            return result;
                        }
                    }
                }
            }
            catch (Exception ex)
            {
                return null;
            }
        }

        /// <summary>
        /// Setta primavoltafattoAggiornaUranoMctc
        /// </summary>
        /// <returns></returns>
        public HttpResponseCustom SettaPrimaVoltaFattoAggiornaUranoMctc()
        {
            try
            {
                var uri = new Uri(Url + "SettaPrimaVoltaFattoAggiornaUranoMctc");

                using (HttpClient client = new HttpClient())
                {
                    // Assegno il token all'autenticazione
                    client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", Token);

                    // An empty string is sent with a JSON content type, so the request carries no
                    // data beyond the endpoint name and the token.
                    var httpContent = new StringContent("", Encoding.UTF8, "application/json");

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
