/*
 * Carries one plate's registry results as a flat object of strings, which ToJson in BaseModel
 * turns into JSON. Each property name becomes a JSON key, so renaming a property changes what the
 * receiver reads. The properties hold the plate, the error, the vehicle and the PDF, plus the
 * owner's personal data and licence. The same personal and licence set appears again for the
 * lessee.
 */
namespace UranoMCTC.Models
{
    /// <summary>
    /// Result of one plate's look-up: owner, lessee (…Locatario) and their driving licences, the
    /// registry's error, the PDF. Every field starts as "", which means "not found".
    /// </summary>
    public class InfoVisura : BaseModel
    {
        public string Targa { get; set; } = "";
        /// <summary>
        /// The service replies carry codiceErrore and descrizioneErrore as arrays, while here each
        /// is a single string.
        /// </summary>
        public string CodiceErrore { get; set; } = "";
        public string DescrizioneErrore { get; set; } = "";
        public string Cognome { get; set; } = "";
        public string Nome { get; set; } = "";
        public string Sesso { get; set; } = "";
        /// <summary>
        /// Kept as a string, so it can hold either form the owners service gives: a full date, read
        /// as DateTime, or only a year, read as text.
        /// </summary>
        public string DataNascita { get; set; } = "";
        public string ComuneNascita { get; set; } = "";
        public string ProvinciaNascita { get; set; } = "";
        /// <summary>
        /// StatoNascita and LocalitaEsteraNascita are for a birthplace abroad. The owners service
        /// reports a place as either Italian (province code and town) or foreign (locality and
        /// international code), never both.
        /// </summary>
        public string StatoNascita { get; set; } = "";
        public string CAPNascita { get; set; } = "";
        public string CodiceCatastaleNascita { get; set; } = "";
        public string LocalitaEsteraNascita { get; set; } = "";
        public string CodISTATNascita { get; set; } = "";
        public string CodiceFiscale { get; set; } = "";
        public string ComuneResidenza { get; set; } = "";
        public string ProvinciaResidenza { get; set; } = "";
        public string StatoResidenza { get; set; } = "";
        public string CapResidenza { get; set; } = "";
        public string CodiceCatastaleResidenza { get; set; } = "";
        public string LocalitaEsteraResidenza { get; set; } = "";
        public string CodISTATResidenza { get; set; } = "";
        public string IndirizzoResidenza { get; set; } = "";
        public string Marca { get; set; } = "";
        public string Modello { get; set; } = "";
        public string PatenteCategoria { get; set; } = "";
        public string ProvRilascioPatente { get; set; } = "";
        public string PatenteNumero { get; set; } = "";
        public string PatenteLettera { get; set; } = "";
        public string PatenteDataRilascio { get; set; } = "";
        public string PatenteDataScadenza { get; set; } = "";
        public string VecchiaPatente { get; set; } = "";
        /// <summary>
        /// From here each owner field from Cognome to IndirizzoResidenza, and each licence field,
        /// has a Locatario twin in the same order. Targa, the error, Marca, Modello and the PDF
        /// have no twin.
        /// </summary>
        public string CognomeLocatario { get; set; } = "";
        public string NomeLocatario { get; set; } = "";
        public string SessoLocatario { get; set; } = "";
        public string DataNascitaLocatario { get; set; } = "";
        public string ComuneNascitaLocatario { get; set; } = "";
        public string ProvinciaNascitaLocatario { get; set; } = "";
        public string StatoNascitaLocatario { get; set; } = "";
        public string CAPNascitaLocatario { get; set; } = "";
        public string CodiceCatastaleNascitaLocatario { get; set; } = "";
        public string LocalitaEsteraNascitaLocatario { get; set; } = "";
        public string CodISTATNascitaLocatario { get; set; } = "";
        public string CodiceFiscaleLocatario { get; set; } = "";
        public string ComuneResidenzaLocatario { get; set; } = "";
        public string ProvinciaResidenzaLocatario { get; set; } = "";
        public string StatoResidenzaLocatario { get; set; } = "";
        public string CapResidenzaLocatario { get; set; } = "";
        public string CodiceCatastaleResidenzaLocatario { get; set; } = "";
        public string LocalitaEsteraResidenzaLocatario { get; set; } = "";
        public string CodISTATResidenzaLocatario { get; set; } = "";
        public string IndirizzoResidenzaLocatario { get; set; } = "";
        public string PatenteCategoriaLocatario { get; set; } = "";
        public string ProvRilascioPatenteLocatario { get; set; } = "";
        public string PatenteNumeroLocatario { get; set; } = "";
        public string PatenteLetteraLocatario { get; set; } = "";
        public string PatenteDataRilascioLocatario { get; set; } = "";
        public string PatenteDataScadenzaLocatario { get; set; } = "";
        public string VecchiaPatenteLocatario { get; set; } = "";
        /// <summary>
        /// Text, so that it fits in the JSON. The owners service delivers its pdf as byte[], which
        /// Convert.ToBase64String turns into this form.
        /// </summary>
        public string PDF_Base64 { get; set; } = "";
    }
}
