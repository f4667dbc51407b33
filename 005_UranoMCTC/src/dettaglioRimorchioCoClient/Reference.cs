// Client of the registry's INFOWS service for trailer owners (dettaglioRimorchioComproprietari):
// the types and members the Models use, serialized with XmlSerializer (namespace http://www.dtt.it/xsd/INFOWS).
namespace UranoMCTC.dettaglioRimorchioCoClient
{
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ErrorType
    {
        /// <summary>
        /// Each codiceErrore element becomes one entry of this array, in document order and without
        /// a wrapping list element; nothing in the type pairs an entry with the descrizioneErrore
        /// at the same index.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("codiceErrore", Order=0)]
        public string[] codiceErrore { get; set; }
        /// <summary>
        /// Order=1 places all descrizioneErrore elements after all codiceErrore elements when
        /// written, not interleaved with them.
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
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string numeroTarga { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LuogoItalianoOutputType
    {
        /// <summary>
        /// Once any member carries Order, XmlSerializer requires Order on every serialized member
        /// of the class, so an added property needs one too; the numbers fix the element sequence.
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
        /// Choice by element name: reading luogoEstero or luogoItaliano sets Item to the matching
        /// type, and writing picks the name from Item's runtime type; any other type makes
        /// serialization throw, so readers test the type with is/as before casting.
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
        /// Item holds a string for annoNascita (gYear, e.g. "1970") or a DateTime for dataNascita,
        /// where DataType date keeps only the day and drops any time of day.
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
    /// IncludeInSchema=false keeps this enum out of generated schemas; it only tells XmlSerializer
    /// which element each DatiResidenzaType.Items entry came from.
    /// </summary>
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(IncludeInSchema=false, Namespace="http://www.dtt.it/xsd/INFOWS")]
    public enum ItemsChoiceType
    {
        /// <summary>
        /// Member names must equal the element names exactly, since choice values are matched to
        /// elements by name.
        /// </summary>
        comuneResidenza,
        datiResidenzaEstera,
        provinciaResidenza,
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiResidenzaType
    {
        /// <summary>
        /// comuneResidenza and provinciaResidenza are both strings, so the CLR type cannot tell
        /// them apart and ItemsElementName[i] names the element of Items[i]: a comune then a
        /// provincia gives Items {"X","Y"} with ItemsElementName {comuneResidenza,
        /// provinciaResidenza}. For writing, both arrays need the same length and matching
        /// positions.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("comuneResidenza", typeof(string), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("datiResidenzaEstera", typeof(LuogoEsteroOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("provinciaResidenza", typeof(string), Order=0)]
        [System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")]
        public object[] Items { get; set; }
        /// <summary>
        /// Not itself written to XML; it is filled while reading and must be set by hand before
        /// writing.
        /// </summary>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ItemsChoiceType[] ItemsElementName { get; set; }
        /// <summary>
        /// Order 2 after the choice's 0: only relative order counts, so the gap at 1 changes
        /// nothing in the element sequence.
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
        /// sedeEstera gives a LuogoEsteroOutputType and sedeItaliana a LuogoItalianoOutputType,
        /// resolved by element name as in LuogoOutputType.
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
        /// Item is a PersonaFisicaType or a PersonaGiuridicaType, whichever element arrived;
        /// readers branch on its runtime type.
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
    public partial class DettaglioRimorchioBaseInputType
    {
        /// <summary>
        /// targa is the only accepted element, so Item must be a TargaType or serialization fails.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("targa", typeof(TargaType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioRimorchioInputType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public LoginType login { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DettaglioRimorchioBaseInputType dettaglioRimorchioBaseInput { get; set; }
        /// <summary>
        /// A bool is always written by XmlSerializer, so pdf=false is sent explicitly rather than
        /// omitted.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public bool pdf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioRimorchioComproprietariResponseType
    {
        /// <summary>
        /// Each entry is an ErrorType (errore) or a DettaglioRimorchioComproprietariOutputType, so
        /// callers scan the array and test types rather than reading a fixed position.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("errore", typeof(ErrorType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("dettaglioRimorchioComproprietariOutput", typeof(DettaglioRimorchioComproprietariOutputType), Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioRimorchioComproprietariOutputType
    {
        /// <summary>
        /// The base64Binary pdf element is decoded to a byte[]; producing Base64 text again needs
        /// re-encoding.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("datiRimorchioComproprietari", typeof(DatiRimorchioComproprietariOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("pdf", typeof(byte[]), DataType="base64Binary", Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiRimorchioComproprietariOutputType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public DatiVeicoloType datiVeicolo { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DatiProprietarioType datiProprietario { get; set; }
    }

    /// <summary>
    /// ConfigurationName must equal the contract attribute of a configured endpoint, so renaming it
    /// without updating configuration leaves the client without an endpoint.
    /// </summary>
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.dtt.it/xsd/INFOWS", ConfigurationName="dettaglioRimorchioCoClient.dettaglioRimorchioComproprietariPortType")]
    public interface dettaglioRimorchioComproprietariPortType
    {
        /// <summary>
        /// ReplyAction="*" accepts a reply with any action; XmlSerializerFormat makes WCF honour
        /// the XmlSerializer attributes above, and SupportFaults=true extends that to fault
        /// details.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="dettaglioRimorchioComproprietari", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        dettaglioRimorchioComproprietariResponse dettaglioRimorchioComproprietari(dettaglioRimorchioComproprietariRequest request);
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioRimorchioComproprietariRequest
    {
        /// <summary>
        /// IsWrapped=false puts Body directly in the SOAP body as the
        /// dettaglioRimorchioComproprietariRequest element, with no operation wrapper around it.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioRimorchioComproprietariRequest", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioRimorchioInputType Body;
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioRimorchioComproprietariResponse
    {
        /// <summary>
        /// The reply's root element dettaglioRimorchioComproprietariResponse maps straight to Body,
        /// again without a wrapper.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioRimorchioComproprietariResponse", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioRimorchioComproprietariResponseType Body;
    }

    /// <summary>Client of the dettaglioRimorchioComproprietari operation; its endpoint is read from app.config by contract name.</summary>
    public partial class dettaglioRimorchioComproprietariClient : System.ServiceModel.ClientBase<dettaglioRimorchioComproprietariPortType>, dettaglioRimorchioComproprietariPortType
    {
        /// <summary>
        /// ClientBase finds this contract's endpoint in configuration; construction throws if more
        /// than one endpoint is configured for the contract.
        /// </summary>
        public dettaglioRimorchioComproprietariClient()
        {
        }

        /// <summary>
        /// Explicit implementation that forwards to the channel ClientBase builds, keeping the
        /// message types off the class's public surface.
        /// </summary>
        dettaglioRimorchioComproprietariResponse dettaglioRimorchioComproprietariPortType.dettaglioRimorchioComproprietari(dettaglioRimorchioComproprietariRequest request)
        {
            return base.Channel.dettaglioRimorchioComproprietari(request);
        }

        /// <summary>
        /// Wraps the input in the message contract, reaches the explicit member through an
        /// interface cast and returns the reply Body. Transport errors and SOAP faults come out as
        /// exceptions; an ErrorType arrives only as an entry inside a normal reply.
        /// </summary>
        public DettaglioRimorchioComproprietariResponseType dettaglioRimorchioComproprietari(DettaglioRimorchioInputType request)
        {
            return ((dettaglioRimorchioComproprietariPortType)this).dettaglioRimorchioComproprietari(new dettaglioRimorchioComproprietariRequest { Body = request }).Body;
        }
    }
}
