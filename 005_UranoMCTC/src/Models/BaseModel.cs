using Newtonsoft.Json;

namespace UranoMCTC.Models
{
    /// <summary>
    /// Base of the models sent to the Web API.
    /// </summary>
    public class BaseModel
    {
        /// <summary>
        /// Metodo interno utilizzato per ottenere una stringa formatta in JSON dell'oggetto corrente.
        /// </summary>
        /// <returns>Stringa formatta in JSON</returns>
        public string ToJson()
        {
            return JsonConvert.SerializeObject(this);
        }
    }
}

// DatiLocatarioMotoveicolo.cs and DatiLocatarioRimorchio.cs name this namespace and use nothing of it.
namespace Uhn.ServiceModel.DynamicProxy { }
