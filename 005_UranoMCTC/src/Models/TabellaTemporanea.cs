namespace UranoMCTC.Models
{
    /// <summary>
    /// One line of a registry file in the Web API's staging table.
    /// </summary>
    public class TabellaTemporanea : BaseModel
    {
        public string Tabella { get; set; }
        public int NumeroRiga { get; set; }
        public string Riga { get; set; }
    }
}
