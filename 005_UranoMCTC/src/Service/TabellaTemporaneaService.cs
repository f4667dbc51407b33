/*
 * Wraps four POST endpoints for a temporary MCTC table and a file upload, each addressed by
 * appending the endpoint name to the inherited Url. Three of them send a TabellaTemporanea
 * serialized by its ToJson method, and one sends a caller-built JObject as is. Every call creates
 * its own HttpClient, sets the inherited Token as a Bearer header, blocks on the reply and
 * deserializes the body into HttpResponseCustom. Callers learn success or failure only from that
 * deserialized body, and any exception ends in a null return, so they must test for null before
 * reading the result.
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
    class TabellaTemporaneaService : BaseService
    {
        public TabellaTemporaneaService(string urlstr, string tkn) : base(urlstr, tkn) { }

        public TabellaTemporaneaService(string urlstr, object obj, string tkn) : base(urlstr, obj, tkn) { }

        /// <summary>
        /// Inserisce un record nella tabella temporanea MCTC.
        /// </summary>
        /// <param name="tabellaTemporanea"></param>
        /// <returns></returns>
        public HttpResponseCustom InserisciRecordTabellaTemporanea(TabellaTemporanea tabellaTemporanea)
        {
            try
            {
                // Url and the name are concatenated without a separator, so Url must end with one;
                // the same holds for the other three methods.
                var uri = new Uri(Url + "InserisciRecordTabellaTemporanea");

                using (HttpClient client = new HttpClient())
                {
                    // Assegno il token all'autenticazione
                    client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", Token);

                    // The body comes from the record's own ToJson, so fields that method leaves
                    // out never reach the server.
                    var httpContent = new StringContent(tabellaTemporanea.ToJson(), Encoding.UTF8, "application/json");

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

        /// <summary>
        /// Inserisce (non cancella) record nella tabella temporanea MCTC.
        /// </summary>
        /// <param name="tabellaTemporanea"></param>
        /// <returns></returns>
        public HttpResponseCustom InsertNoCancRecordTabellaTemporanea(TabellaTemporanea tabellaTemporanea)
        {
            try
            {
                // Same payload as InserisciRecordTabellaTemporanea; only the endpoint differs, so
                // which server-side behaviour applies is chosen by the method called.
                var uri = new Uri(Url + "InsertNoCancRecordTabellaTemporanea");

                using (HttpClient client = new HttpClient())
                {
                    // Assegno il token all'autenticazione
                    client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", Token);

                    var httpContent = new StringContent(tabellaTemporanea.ToJson(), Encoding.UTF8, "application/json");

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

        /// <summary>
        /// Cancella record nella tabella temporanea MCTC.
        /// </summary>
        /// <param name="tabellaTemporanea"></param>
        /// <returns></returns>
        public HttpResponseCustom CancRecordTabellaTemporanea(TabellaTemporanea tabellaTemporanea)
        {
            try
            {
                // Deletion is also sent as a POST carrying the whole serialized record, not as an
                // HTTP DELETE.
                var uri = new Uri(Url + "CancRecordTabellaTemporanea");

                using (HttpClient client = new HttpClient())
                {
                    // Assegno il token all'autenticazione
                    client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", Token);

                    var httpContent = new StringContent(tabellaTemporanea.ToJson(), Encoding.UTF8, "application/json");

                    using (HttpResponseMessage response = client.PostAsync(uri, httpContent).Result)
                    {
                        // As in the other methods, .Result blocks the calling thread; called from
                        // a UI thread, it stalls that thread until the reply arrives.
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
        /// Carica file puntiO.
        /// </summary>
        /// <param name="jObj"></param>
        /// <returns></returns>
        public HttpResponseCustom CaricaFilePuntiO(JObject jObj)
        {
            try
            {
                var uri = new Uri(Url + "CaricaFilePuntiO");

                using (HttpClient client = new HttpClient())
                {
                    // Assegno il token all'autenticazione
                    client.DefaultRequestHeaders.Authorization = new AuthenticationHeaderValue("Bearer", Token);

                    // The server receives the JObject exactly as the caller built it, with no
                    // fields added here.
                    var httpContent = new StringContent(jObj.ToString(), Encoding.UTF8, "application/json");

                    using (HttpResponseMessage response = client.PostAsync(uri, httpContent).Result)
                    {
                        HttpResponseCustom result = JsonConvert.DeserializeObject<HttpResponseCustom>(response.Content.ReadAsStringAsync().Result);

                        return result;
                    }
                }
            }
            catch (Exception ex)
            {
                // Returning null here covers network, timeout and parse failures alike, so null
                // only says the call did not produce a readable reply.
                return null;
            }
        }
    }
}
