// Client of the registry's INFOWS service for car owners (dettaglioAutoveicoloComproprietari):
// the types and members the Models use, serialized with XmlSerializer (namespace http://www.dtt.it/xsd/INFOWS).
namespace UranoMCTC.dettaglioAutoveicoloCoClient
{
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ErrorType
    {
        /// <summary>
        /// Each repeated element becomes one array item, and every code is placed before every
        /// description.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("codiceErrore", Order=0)]
        public string[] codiceErrore { get; set; }
        [System.Xml.Serialization.XmlElementAttribute("descrizioneErrore", Order=1)]
        public string[] descrizioneErrore { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LoginType
    {
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class TargaType
    {
        /// <summary>
        /// This is a different type from TargaType in dettaglioAutoVeicoloClient, so values cannot
        /// pass between the two clients' requests.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string numeroTarga { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LuogoItalianoOutputType
    {
        /// <summary>
        /// An Italian place is given as a province code and then a town name.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string siglaProvincia { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string descrizioneComune { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LuogoEsteroOutputType
    {
        /// <summary>
        /// A foreign place is given instead as a locality and an international code.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string localitaEstera { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string codiceInternazionaleEstero { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LuogoOutputType
    {
        /// <summary>
        /// Holds exactly one place: a LuogoEsteroOutputType for luogoEstero or a
        /// LuogoItalianoOutputType for luogoItaliano. Callers test the type before casting.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("luogoEstero", typeof(LuogoEsteroOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("luogoItaliano", typeof(LuogoItalianoOutputType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class AnagraficaType
    {
        /// <summary>
        /// Order writes nome, then cognome, then the birth, the tax code and the birthplace.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string nome { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string cognome { get; set; }
        /// <summary>
        /// A choice at one position. annoNascita gives only a year, kept as a string, while
        /// dataNascita gives a full date as a DateTime with its time at midnight. The type of Item
        /// tells which one arrived.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("annoNascita", typeof(string), DataType="gYear", Order=2)]
        [System.Xml.Serialization.XmlElementAttribute("dataNascita", typeof(System.DateTime), DataType="date", Order=2)]
        public object Item { get; set; }
        /// <summary>
        /// The 16-character tax code as text, from which GiornoNascita in CodiceFiscaleExtensions
        /// can read the day of birth.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string codiceFiscale { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public LuogoOutputType luogoNascita { get; set; }
    }

    /// <summary>
    /// IncludeInSchema=false keeps this enum out of a generated schema. When a member names it in
    /// XmlChoiceIdentifier, XmlSerializer matches each enum name to the element of the same name,
    /// so renaming a member breaks that match.
    /// </summary>
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema=false, Namespace="http://www.dtt.it/xsd/INFOWS")]
    public enum ItemsChoiceType
    {
        comuneResidenza,
        datiResidenzaEstera,
        provinciaResidenza,
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class PersonaFisicaType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public AnagraficaType anagrafica { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DatiResidenzaType residenza { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiProprietarioType
    {
        /// <summary>
        /// An owner arrives as either personaFisica or personaGiuridica, held as object. Names sit
        /// under PersonaFisicaType.anagrafica, so test Item for that type before reading them.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("personaFisica", typeof(PersonaFisicaType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("personaGiuridica", typeof(PersonaGiuridicaType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiVeicoloType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string modelloVeicolo { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioAutoveicoloBaseInputType
    {
        /// <summary>
        /// The owners request reuses the base input shape, one targa element carrying a TargaType,
        /// but with this namespace's own type.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("targa", typeof(TargaType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioAutoveicoloBaseType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public LoginType login { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DettaglioAutoveicoloBaseInputType dettaglioAutoveicoloBaseInput { get; set; }
        /// <summary>
        /// Written on every request, as false when unset, because the bool has no pdfSpecified
        /// partner. The reply may carry a pdf item.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public bool pdf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioAutoveicoloComproprietariResponseType
    {
        /// <summary>
        /// A choice for each child: errore gives ErrorType, and
        /// dettaglioVeicoloComproprietariOutput gives the data type. Test each item to tell an
        /// error reply from a result.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("errore", typeof(ErrorType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("dettaglioVeicoloComproprietariOutput", typeof(DettaglioVeicoloComproprietariOutputType), Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioVeicoloComproprietariOutputType
    {
        /// <summary>
        /// Mixes datiVeicoloComproprietari items with the pdf as byte[], which XmlSerializer
        /// decodes from base64 text. Convert.ToBase64String gives back text of the kind
        /// InfoVisura.PDF_Base64 holds.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("datiVeicoloComproprietari", typeof(DatiVeicoloComproprietariOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("pdf", typeof(byte[]), DataType="base64Binary", Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiVeicoloComproprietariOutputType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public DatiVeicoloType datiVeicolo { get; set; }
        /// <summary>
        /// The path to an owner's surname goes Body.Items as
        /// DettaglioVeicoloComproprietariOutputType, then its Items as
        /// DatiVeicoloComproprietariOutputType, then datiProprietario.Item as PersonaFisicaType,
        /// then anagrafica.cognome.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DatiProprietarioType datiProprietario { get; set; }
    }

    /// <summary>
    /// A ConfigurationName of its own lets this contract's endpoint sit in app.config beside the
    /// base client's. The parameterless constructor throws unless exactly one endpoint matches it.
    /// </summary>
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.dtt.it/xsd/INFOWS", ConfigurationName="dettaglioAutoveicoloCoClient.dettaglioAutoveicoloComproprietariPortType")]
    public interface dettaglioAutoveicoloComproprietariPortType
    {
        /// <summary>
        /// The call goes out with its own SOAP action and accepts any reply action; faults are read
        /// with XmlSerializer.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="dettaglioAutoveicoloComproprietari", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        dettaglioAutoveicoloComproprietariResponse dettaglioAutoveicoloComproprietari(dettaglioAutoveicoloComproprietariRequest request);
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioAutoveicoloComproprietariRequest
    {
        /// <summary>
        /// The body has the same members as the base request, but Name sends it as the element
        /// dettaglioAutoveicoloComproprietariRequest, directly in the SOAP body.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioAutoveicoloComproprietariRequest", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioAutoveicoloBaseType Body;
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioAutoveicoloComproprietariResponse
    {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioAutoveicoloComproprietariResponse", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioAutoveicoloComproprietariResponseType Body;
    }

    /// <summary>Client of the dettaglioAutoveicoloComproprietari operation; its endpoint is read from app.config by contract name.</summary>
    public partial class dettaglioAutoveicoloComproprietariClient : System.ServiceModel.ClientBase<dettaglioAutoveicoloComproprietariPortType>, dettaglioAutoveicoloComproprietariPortType
    {
        /// <summary>
        /// Nothing is opened here; ClientBase opens the channel on the first call.
        /// </summary>
        public dettaglioAutoveicoloComproprietariClient()
        {
        }

        dettaglioAutoveicoloComproprietariResponse dettaglioAutoveicoloComproprietariPortType.dettaglioAutoveicoloComproprietari(dettaglioAutoveicoloComproprietariRequest request)
        {
            // Forwards to the channel. A failing call can leave the client Faulted, which Chiudi
            // in ServiceModelExtensions then aborts instead of closing.
            return base.Channel.dettaglioAutoveicoloComproprietari(request);
        }

        public DettaglioAutoveicoloComproprietariResponseType dettaglioAutoveicoloComproprietari(DettaglioAutoveicoloBaseType request)
        {
            // Wraps the request in this operation's message contract and returns only the reply
            // Body, so callers never see the message types.
            return ((dettaglioAutoveicoloComproprietariPortType)this).dettaglioAutoveicoloComproprietari(new dettaglioAutoveicoloComproprietariRequest { Body = request }).Body;
        }
    }
}
