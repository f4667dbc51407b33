// Client of the registry's INFOWS service for operating machine owners (dettaglioMacchinaOperatrice):
// the types and members the Models use, serialized with XmlSerializer (namespace http://www.dtt.it/xsd/INFOWS).
namespace UranoMCTC.dettaglioMacchina_OperatriceClient
{
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ErrorType
    {
        /// <summary>
        /// Written as bare, repeated codiceErrore elements with no wrapper element, one array entry
        /// per element. Order=0 places every codiceErrore ahead of every descrizioneErrore in the
        /// sequence.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("codiceErrore", Order=0)]
        public string[] codiceErrore { get; set; }
        /// <summary>
        /// Filled from its own elements, separately from codiceErrore. Nothing in this type links
        /// an entry here to an entry at the same index there.
        /// </summary>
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
        /// Sent as a child element named numeroTarga in the INFOWS namespace. A null value leaves
        /// the element out of the request, and the text is not checked here.
        /// </summary>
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
        /// The runtime type of Item picks the element name: a LuogoEsteroOutputType is written as
        /// luogoEstero and a LuogoItalianoOutputType as luogoItaliano. On read, the element name
        /// picks the type, so Item has to be type-tested before use. Any other type makes
        /// serialization throw.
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
        /// The same choice rule with value-like options. A string Item is written as annoNascita
        /// (xs:gYear, text passed through), and a boxed DateTime as dataNascita in yyyy-MM-dd form
        /// with the time of day dropped.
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
    /// IncludeInSchema=false keeps this enum out of any generated schema. It only records which
    /// element each entry of DatiResidenzaType.Items came from, so the member names must match the
    /// element names exactly.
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
    public partial class DatiResidenzaType
    {
        /// <summary>
        /// comuneResidenza and provinciaResidenza are both strings, so the runtime type cannot tell
        /// them apart. XmlChoiceIdentifier makes the serializer read each entry's element name from
        /// ItemsElementName at the same index. For example, Items {"X","Y"} with names
        /// {comuneResidenza, provinciaResidenza} writes X under comuneResidenza and Y under
        /// provinciaResidenza.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("comuneResidenza", typeof(string), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("datiResidenzaEstera", typeof(LuogoEsteroOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("provinciaResidenza", typeof(string), Order=0)]
        [System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")]
        public object[] Items { get; set; }
        /// <summary>
        /// XmlIgnore stops this array from being written as an element of its own. On read it is
        /// filled in step with Items, so ItemsElementName[i] tells whether Items[i] came from
        /// comuneResidenza, provinciaResidenza or datiResidenzaEstera.
        /// </summary>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ItemsChoiceType[] ItemsElementName { get; set; }
        /// <summary>
        /// Only the relative order of the Order values matters, so indirizzoResidenza is always
        /// written after every Items entry.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string indirizzoResidenza { get; set; }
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
    public partial class PersonaGiuridicaType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string denominazionePersonaGiuridica { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string codiceFiscalePartitaIVA { get; set; }
        /// <summary>
        /// As with luogoNascita, the runtime type of Item decides between sedeEstera and
        /// sedeItaliana, both reusing the place types declared above.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("sedeEstera", typeof(LuogoEsteroOutputType), Order=2)]
        [System.Xml.Serialization.XmlElementAttribute("sedeItaliana", typeof(LuogoItalianoOutputType), Order=2)]
        public object Item { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string indirizzo { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiProprietarioType
    {
        /// <summary>
        /// After a reply, Item is a PersonaFisicaType or a PersonaGiuridicaType, chosen by which
        /// element arrived, or null when neither did.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("personaFisica", typeof(PersonaFisicaType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("personaGiuridica", typeof(PersonaGiuridicaType), Order=0)]
        public object Item { get; set; }
    }

    /// <summary>
    /// No XmlEnum overrides are present, so the text on the wire is the member name itself.
    /// Renaming a member changes what is sent, and a reply value matching neither member makes
    /// deserialization throw.
    /// </summary>
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public enum MacchinaOperatriceType
    {
        MACCHINEOPERATRICISEMOVENTI,
        MACCHINEOPERATRICITRAINATE,
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class TipoTargaVeicoloMacchinaOperatriceType
    {
        /// <summary>
        /// This is a non-nullable enum with no tipoVeicoloSpecified companion, so the element is
        /// always written. Left unset, it goes out as the first member,
        /// MACCHINEOPERATRICISEMOVENTI.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public MacchinaOperatriceType tipoVeicolo { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public TargaType targaVeicolo { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMacchinaOperatriceInputType
    {
        /// <summary>
        /// LoginType has no members, so a non-null instance is written as an empty login element,
        /// and null omits the element.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public LoginType login { get; set; }
        /// <summary>
        /// Only one choice is declared, so Item accepts only a
        /// TipoTargaVeicoloMacchinaOperatriceType, written as targaMacchinaOperatrice. Because the
        /// property is typed object, a wrong assignment compiles but throws when serialized.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("targaMacchinaOperatrice", typeof(TipoTargaVeicoloMacchinaOperatriceType), Order=1)]
        public object Item { get; set; }
        /// <summary>
        /// Value-typed with no Specified companion, so pdf is always sent, as true or as false.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public bool pdf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMacchinaOperatriceResponseType
    {
        /// <summary>
        /// A reply can hold errore entries, dettaglioMacchinaOperatriceOutput entries or both, kept
        /// in document order. Errors are found by scanning for ErrorType entries, not by a fixed
        /// index.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("errore", typeof(ErrorType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("dettaglioMacchinaOperatriceOutput", typeof(DettaglioMacchinaOperatriceBaseOutput), Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMacchinaOperatriceBaseOutput
    {
        /// <summary>
        /// Both members are plain references, so either one is null when the reply leaves its
        /// element out.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public DatiMacchinaOperatriceType macchinaOperatrice { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DatiProprietarioType datiProprietario { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiMacchinaOperatriceType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string tipoVeicolo { get; set; }
    }

    /// <summary>
    /// An endpoint's contract attribute in configuration must equal ConfigurationName exactly for
    /// ClientBase to find it. Namespace places the operation's messages in the INFOWS namespace.
    /// </summary>
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.dtt.it/xsd/INFOWS", ConfigurationName="dettaglioMacchina_OperatriceClient.dettaglioMacchinaOperatricePortType")]
    public interface dettaglioMacchinaOperatricePortType
    {
        /// <summary>
        /// Action is sent as the request's SOAP action, and ReplyAction="*" accepts a reply
        /// whatever its action. XmlSerializerFormat makes WCF use XmlSerializer, so the attributes
        /// on the types above shape the message body.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="dettaglioMacchinaOperatrice", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        dettaglioMacchinaOperatriceResponse dettaglioMacchinaOperatrice(dettaglioMacchinaOperatriceRequest request);
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioMacchinaOperatriceRequest
    {
        /// <summary>
        /// With IsWrapped=false, this member becomes the only child of the SOAP Body, an element
        /// named dettaglioMacchinaOperatriceRequest whose children are Body's properties.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioMacchinaOperatriceRequest", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioMacchinaOperatriceInputType Body;
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioMacchinaOperatriceResponse
    {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioMacchinaOperatriceResponse", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioMacchinaOperatriceResponseType Body;
    }

    /// <summary>Client of the dettaglioMacchinaOperatrice operation; its endpoint is read from app.config by contract name.</summary>
    public partial class dettaglioMacchinaOperatriceClient : System.ServiceModel.ClientBase<dettaglioMacchinaOperatricePortType>, dettaglioMacchinaOperatricePortType
    {
        /// <summary>
        /// The parameterless ClientBase constructor looks up this contract's endpoint in
        /// configuration. It throws if none, or more than one, is configured for the contract.
        /// </summary>
        public dettaglioMacchinaOperatriceClient()
        {
        }

        dettaglioMacchinaOperatriceResponse dettaglioMacchinaOperatricePortType.dettaglioMacchinaOperatrice(dettaglioMacchinaOperatriceRequest request)
        {
            // Channel is created and opened on first use. After a failed call the client can be
            // left Faulted, and then it has to be aborted and replaced rather than reused.
            return base.Channel.dettaglioMacchinaOperatrice(request);
        }

        public DettaglioMacchinaOperatriceResponseType dettaglioMacchinaOperatrice(DettaglioMacchinaOperatriceInputType request)
        {
            // Wraps the input in the message contract, sends it through the explicit interface
            // method above and returns only the unwrapped Body. SOAP faults surface as exceptions
            // from this call, not as errore entries.
            return ((dettaglioMacchinaOperatricePortType)this).dettaglioMacchinaOperatrice(new dettaglioMacchinaOperatriceRequest { Body = request }).Body;
        }
    }
}
