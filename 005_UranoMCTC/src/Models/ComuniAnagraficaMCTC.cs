namespace UranoMCTC.Models
{
    /// <summary>
    /// Town ids and names of birth and residence for a registry person record.
    /// </summary>
    public class ComuniAnagraficaMCTC : BaseModel
    {
        public string IDComuneNascita { get; set; }
        public string ComuneNascita { get; set; }
        public string IDComuneResidenza { get; set; }
        public string ComuneResidenza { get; set; }
    }
}
