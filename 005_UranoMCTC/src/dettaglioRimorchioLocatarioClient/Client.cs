// Client of the registry's INFOWS service for trailer lessees (dettaglioRimorchioLocato):
// the types and members the Models use, serialized with XmlSerializer (namespace http://www.dtt.it/xsd/INFOWS).
namespace UranoMCTC.dettaglioRimorchioLocatarioClient
{
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ErrorType
    {
        /// <summary>
        /// Same XML shape as ErrorType in the co-owner client but a distinct CLR type in another
        /// namespace, so objects from one client cannot be passed to the other even though the XML
        /// matches.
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
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string numeroTarga { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LuogoItalianoOutputType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string siglaProvincia { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string descrizioneComune { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LuogoEsteroOutputType
    {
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
        /// Italian or foreign place, resolved by element name on reading and by the runtime type of
        /// Item on writing; check with is/as before casting.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("luogoEstero", typeof(LuogoEsteroOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("luogoItaliano", typeof(LuogoItalianoOutputType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class AnagraficaType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string nome { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string cognome { get; set; }
        /// <summary>
        /// Item is a string for annoNascita (gYear) or a DateTime for dataNascita, where DataType
        /// date drops any time of day.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("annoNascita", typeof(string), DataType="gYear", Order=2)]
        [System.Xml.Serialization.XmlElementAttribute("dataNascita", typeof(System.DateTime), DataType="date", Order=2)]
        public object Item { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string codiceFiscale { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public LuogoOutputType luogoNascita { get; set; }
    }

    /// <summary>
    /// Hidden from generated schemas; it only labels each Items entry of
    /// PersonaFisicaVeicoloLocatoType, and its member names have to match the element names
    /// exactly.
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
    public partial class PersonaFisicaVeicoloLocatoType
    {
        /// <summary>
        /// Unlike the co-owner client, the residence fields sit directly on the person instead of
        /// inside a nested residenza element.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public AnagraficaType anagrafica { get; set; }
        /// <summary>
        /// Both comuneResidenza and provinciaResidenza are strings, so ItemsElementName[i] records
        /// which element produced Items[i]; for writing, both arrays need equal length and matching
        /// positions.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("comuneResidenza", typeof(string), Order=1)]
        [System.Xml.Serialization.XmlElementAttribute("datiResidenzaEstera", typeof(LuogoEsteroOutputType), Order=1)]
        [System.Xml.Serialization.XmlElementAttribute("provinciaResidenza", typeof(string), Order=1)]
        [System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")]
        public object[] Items { get; set; }
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ItemsChoiceType[] ItemsElementName { get; set; }
        /// <summary>
        /// Order=3 after the choice at 1 keeps indirizzoResidenza after every residence element;
        /// gaps between Order values do not matter.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string indirizzoResidenza { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiProprietarioVeicoloLocatoType
    {
        /// <summary>
        /// Item is a PersonaFisicaVeicoloLocatoType or a PersonaGiuridicaVeicoloLocatoType,
        /// depending on which element the reply holds.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("personaFisica", typeof(PersonaFisicaVeicoloLocatoType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("personaGiuridica", typeof(PersonaGiuridicaVeicoloLocatoType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ListaLocatariType
    {
        /// <summary>
        /// Each repeated locatario element becomes one array entry, with no wrapper beyond the
        /// enclosing element (datiLocatario in the reply) that holds this list.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("locatario", Order=0)]
        public RecordLocatarioType[] locatari { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class RecordLocatarioType
    {
        /// <summary>
        /// Holds one datiLocatario element, not an array; the same element name maps to a
        /// ListaLocatariType at the response level and to a DatiProprietarioVeicoloLocatoType here,
        /// so the parent decides the type.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("datiLocatario", Order=0)]
        public DatiProprietarioVeicoloLocatoType locatari { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioRimorchioLocatoInputType
    {
        /// <summary>
        /// targa is the only accepted element, so Item must be a TargaType or serialization fails.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("targa", typeof(TargaType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioRimorchioLocatoType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public LoginType login { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DettaglioRimorchioLocatoInputType dettaglioRimorchioLocatoInput { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioRimorchioLocatoResponseType
    {
        /// <summary>
        /// Seven element names can fill Items, each with its own CLR type, so no choice identifier
        /// is needed and callers identify entries by type alone; the pdf element arrives as decoded
        /// bytes. XML names are case-sensitive, so the capitalised DatiTecniciVeicolo and
        /// DatiAmministrativiVeicolo must stay exactly as written to match the reply.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("errore", typeof(ErrorType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("DatiTecniciVeicolo", typeof(DatiTecniciVeicoloLocatoType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("DatiAmministrativiVeicolo", typeof(DatiAmministrativiVeicoloLocaltoType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("datiAssicurazione", typeof(DatiAssicurazioneType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("datiProprietario", typeof(DatiProprietarioVeicoloLocatoType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("datiLocatario", typeof(ListaLocatariType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("pdf", typeof(byte[]), DataType="base64Binary", Order=0)]
        public object[] Items { get; set; }
    }

    /// <summary>
    /// Endpoint lookup keys on this ConfigurationName, including its namespace prefix; the
    /// configuration's contract attribute must match it exactly.
    /// </summary>
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.dtt.it/xsd/INFOWS", ConfigurationName="dettaglioRimorchioLocatarioClient.dettaglioRimorchioLocatoPortType")]
    public interface dettaglioRimorchioLocatoPortType
    {
        /// <summary>
        /// ReplyAction="*" accepts replies with any action; XmlSerializerFormat with
        /// SupportFaults=true sends both replies and fault details through XmlSerializer, so the
        /// attributes above apply to them.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="dettaglioRimorchioLocato", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        dettaglioRimorchioLocatoResponse dettaglioRimorchioLocato(dettaglioRimorchioLocatoRequest request);
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioRimorchioLocatoRequest
    {
        /// <summary>
        /// Unwrapped message: Body becomes the dettaglioRimorchioLocatoRequest element directly
        /// inside the SOAP body.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioRimorchioLocatoRequest", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioRimorchioLocatoType Body;
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioRimorchioLocatoResponse
    {
        /// <summary>
        /// The reply root element dettaglioRimorchioLocatoResponse maps straight to Body.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioRimorchioLocatoResponse", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioRimorchioLocatoResponseType Body;
    }

    /// <summary>Client of the dettaglioRimorchioLocato operation; its endpoint is read from app.config by contract name.</summary>
    public partial class dettaglioRimorchioLocatoClient : System.ServiceModel.ClientBase<dettaglioRimorchioLocatoPortType>, dettaglioRimorchioLocatoPortType
    {
        /// <summary>
        /// Uses the endpoint configured for this contract; more than one such endpoint makes
        /// construction throw.
        /// </summary>
        public dettaglioRimorchioLocatoClient()
        {
        }

        /// <summary>
        /// Forwards the message to the WCF channel; being an explicit implementation, it is
        /// reachable only through the interface.
        /// </summary>
        dettaglioRimorchioLocatoResponse dettaglioRimorchioLocatoPortType.dettaglioRimorchioLocato(dettaglioRimorchioLocatoRequest request)
        {
            return base.Channel.dettaglioRimorchioLocato(request);
        }

        /// <summary>
        /// Wraps the request in the message contract, calls the explicit member through the
        /// interface cast and returns the unwrapped body; service-level errors come back as an
        /// ErrorType entry in Items, while communication failures and faults are thrown.
        /// </summary>
        public DettaglioRimorchioLocatoResponseType dettaglioRimorchioLocato(DettaglioRimorchioLocatoType request)
        {
            return ((dettaglioRimorchioLocatoPortType)this).dettaglioRimorchioLocato(new dettaglioRimorchioLocatoRequest { Body = request }).Body;
        }
    }
}
