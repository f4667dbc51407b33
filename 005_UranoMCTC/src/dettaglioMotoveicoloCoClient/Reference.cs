// Client of the registry's INFOWS service for motorcycle owners (dettaglioMotoveicoloComproprietari):
// the types and members the Models use, serialized with XmlSerializer (namespace http://www.dtt.it/xsd/INFOWS).
namespace UranoMCTC.dettaglioMotoveicoloCoClient
{
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ErrorType
    {
        /// <summary>
        /// This ErrorType is a separate class from the same-named one in
        /// dettaglioMacchina_OperatriceClient even though its XML shape is identical. Values from
        /// one client cannot be assigned to the other's types without copying fields.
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
        /// numeroTarga is plain text on the wire. No format or length is checked here, so whatever
        /// string is set is sent as it is.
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
        /// Both choices share Order=0 because they occupy one position in the sequence. Item ends
        /// up as a LuogoEsteroOutputType for luogoEstero or a LuogoItalianoOutputType for
        /// luogoItaliano.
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
        /// Only the runtime type chooses the element. A DateTime Item always goes out as
        /// dataNascita (date only), and a string Item as annoNascita, whatever the caller intended.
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
    /// Member names, not their numeric values, are what XmlChoiceIdentifier matches against element
    /// names. Each must stay spelled exactly like the element it stands for.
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
        /// Three alternatives share one slot, and two of them are strings, so writing needs
        /// ItemsElementName set in parallel. For example, a reply carrying comuneResidenza then
        /// provinciaResidenza yields two strings in Items and {comuneResidenza, provinciaResidenza}
        /// in ItemsElementName.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("comuneResidenza", typeof(string), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("datiResidenzaEstera", typeof(LuogoEsteroOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("provinciaResidenza", typeof(string), Order=0)]
        [System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")]
        public object[] Items { get; set; }
        /// <summary>
        /// When Items is written, this array needs one entry per Items entry, because index i pairs
        /// the element name with Items[i].
        /// </summary>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ItemsChoiceType[] ItemsElementName { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string indirizzoResidenza { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class PersonaFisicaType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public AnagraficaType anagrafica { get; set; }
        /// <summary>
        /// residenza follows anagrafica because of Order=1, and a null residenza is simply omitted.
        /// </summary>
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
        /// sedeEstera and sedeItaliana share Order=2 as a single choice position between
        /// codiceFiscalePartitaIVA and indirizzo.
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
        /// On read, Item has to be tested for PersonaFisicaType or PersonaGiuridicaType. These are
        /// this namespace's classes, not the same-named ones of the other clients.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("personaFisica", typeof(PersonaFisicaType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("personaGiuridica", typeof(PersonaGiuridicaType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiVeicoloType
    {
        /// <summary>
        /// Only modelloVeicolo is bound here. Other child elements of datiVeicolo in a reply are
        /// skipped by XmlSerializer rather than stored.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string modelloVeicolo { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMotoveicoloBaseInputType
    {
        /// <summary>
        /// The single choice binds Item only to TargaType, under the element name targa. Setting
        /// Item to a bare string makes serialization throw instead of sending the text.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("targa", typeof(TargaType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMotoveicoloBaseType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public LoginType login { get; set; }
        /// <summary>
        /// The targa choice travels inside this nested dettaglioMotoveicoloBaseInput element rather
        /// than directly under the request element.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DettaglioMotoveicoloBaseInputType dettaglioMotoveicoloBaseInput { get; set; }
        /// <summary>
        /// Always written, like every non-nullable bool in these types.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public bool pdf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMotoveicoloComproprietariResponseType
    {
        /// <summary>
        /// Each entry is either an ErrorType or a DettaglioMotoveicoloComproprietariOutputType, in
        /// document order. Neither kind has a fixed position, so the array is scanned with type
        /// checks.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("errore", typeof(ErrorType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("dettaglioMotoveicoloComproprietariOutput", typeof(DettaglioMotoveicoloComproprietariOutputType), Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMotoveicoloComproprietariOutputType
    {
        /// <summary>
        /// datiMotoveicoloComproprietari records and pdf sit side by side in one array. The pdf
        /// element's base64 text is decoded into a byte[], so an entry's runtime type (byte[] or
        /// DatiMotoveicoloComproprietariOutputType) tells the two apart.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("datiMotoveicoloComproprietari", typeof(DatiMotoveicoloComproprietariOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("pdf", typeof(byte[]), DataType="base64Binary", Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiMotoveicoloComproprietariOutputType
    {
        /// <summary>
        /// datiVeicolo and datiProprietario of one record, written in that order. Either is null
        /// when its element is absent.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public DatiVeicoloType datiVeicolo { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DatiProprietarioType datiProprietario { get; set; }
    }

    /// <summary>
    /// Endpoint configuration must name the contract exactly as
    /// dettaglioMotoveicoloCoClient.dettaglioMotoveicoloComproprietariPortType, prefix included.
    /// Otherwise the parameterless client constructor finds no endpoint.
    /// </summary>
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.dtt.it/xsd/INFOWS", ConfigurationName="dettaglioMotoveicoloCoClient.dettaglioMotoveicoloComproprietariPortType")]
    public interface dettaglioMotoveicoloComproprietariPortType
    {
        /// <summary>
        /// The Action string is sent unchanged as the SOAP action. SupportFaults=true extends
        /// XmlSerializer to fault details as well.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="dettaglioMotoveicoloComproprietari", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        dettaglioMotoveicoloComproprietariResponse dettaglioMotoveicoloComproprietari(dettaglioMotoveicoloComproprietariRequest request);
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioMotoveicoloComproprietariRequest
    {
        /// <summary>
        /// Body is a DettaglioMotoveicoloBaseType, placed unwrapped as the
        /// dettaglioMotoveicoloComproprietariRequest element directly under the SOAP Body.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioMotoveicoloComproprietariRequest", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioMotoveicoloBaseType Body;
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioMotoveicoloComproprietariResponse
    {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioMotoveicoloComproprietariResponse", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioMotoveicoloComproprietariResponseType Body;
    }

    /// <summary>Client of the dettaglioMotoveicoloComproprietari operation; its endpoint is read from app.config by contract name.</summary>
    public partial class dettaglioMotoveicoloComproprietariClient : System.ServiceModel.ClientBase<dettaglioMotoveicoloComproprietariPortType>, dettaglioMotoveicoloComproprietariPortType
    {
        public dettaglioMotoveicoloComproprietariClient()
        {
        }

        dettaglioMotoveicoloComproprietariResponse dettaglioMotoveicoloComproprietariPortType.dettaglioMotoveicoloComproprietari(dettaglioMotoveicoloComproprietariRequest request)
        {
            // Uses the channel that ClientBase opens on first access and reuses for later calls on
            // the same instance.
            return base.Channel.dettaglioMotoveicoloComproprietari(request);
        }

        public DettaglioMotoveicoloComproprietariResponseType dettaglioMotoveicoloComproprietari(DettaglioMotoveicoloBaseType request)
        {
            // For example, a request whose dettaglioMotoveicoloBaseInput.Item is new TargaType {
            // numeroTarga = "X" } goes out as dettaglioMotoveicoloBaseInput, then targa, then
            // numeroTarga X, followed by pdf. The reply's Body is returned without further checks.
            return ((dettaglioMotoveicoloComproprietariPortType)this).dettaglioMotoveicoloComproprietari(new dettaglioMotoveicoloComproprietariRequest { Body = request }).Body;
        }
    }
}
