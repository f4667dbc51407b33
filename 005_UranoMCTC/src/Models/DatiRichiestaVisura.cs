namespace UranoMCTC.Models
{
    /// <summary>
    /// One plate to look up, with the registry login.
    /// </summary>
    public class DatiRichiestaVisura
    {
        public string Username { get; set; }
        public string Password { get; set; }
        public string Targa { get; set; }
        public string TipoVeicolo { get; set; }
    }
}
