namespace UranoMCTC.Models
{
    /// <summary>
    /// Person data for the driving-licence look-up: the tax code, or name, birth date and place.
    /// </summary>
    public class DatiRichiestaTarga
    {
        public string CodiceFiscale { get; set; }
        public string Cognome { get; set; }
        public string Nome { get; set; }
        public string DataNascita { get; set; }
        public string ProviciaNascita { get; set; }
        public string ComuneNascita { get; set; }
        public string StatoEsteroNascita { get; set; }
    }
}
