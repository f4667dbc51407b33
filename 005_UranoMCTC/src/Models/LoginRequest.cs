using Newtonsoft.Json;


namespace UranoMCTC.Models
{
    /// <summary>
    /// Login payload; the JsonProperty names fix the JSON keys so they stay the same even if the
    /// properties are renamed.
    /// </summary>
    public class LoginRequest
    {
        private string _nome;
        private string _password;
        private int? _idoperatore;

        /// <summary>
        /// Parameterless constructor, so the class can be created empty and filled in afterwards,
        /// for example during deserialization.
        /// </summary>
        public LoginRequest()
        {
            
        }

        public LoginRequest(string n, string p)
        {
            Nome = n;
            Password = p;
        }

        /// <summary>
        /// Ottiene o imposta l' Nome.
        /// </summary>
        [JsonProperty(PropertyName = "Nome")]
        public string Nome
        {
            get { return _nome; }
            set { _nome = value; }
        }

        /// <summary>
        /// Ottiene o imposta l' Password.
        /// </summary>
        [JsonProperty(PropertyName = "Password")]
        public string Password
        {
            get { return _password; }
            set { _password = value; }
        }

        /// <summary>
        /// Ottiene o imposta l' IDOperatore.
        /// </summary>
        [JsonProperty(PropertyName = "IDOperatore")]
        public int? IDOperatore
        {
            // Nullable so that an unset operator id serializes as null rather than as 0.
            get { return _idoperatore; }
            set { _idoperatore = value; }
        }

        /// <summary>
        /// Metodo interno utilizzato per ottenere una stringa formatta in JSON dell'oggetto corrente.
        /// </summary>
        /// <returns>Stringa formatta in JSON</returns>
        public string ToJson()
        {
            // The password is included in the output as plain text.
            return JsonConvert.SerializeObject(this);
        }
    }
}
