// Client of the registry's INFOWS service for agricultural machine lessees (dettaglioMacchinaAgricolaLocata):
// the types and members the Models use, serialized with XmlSerializer (namespace http://www.dtt.it/xsd/INFOWS).
namespace UranoMCTC.dettaglioMacchinaAgricolaLocatarioClient
{
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ErrorType
    {
        /// <summary>
        /// Each code is written as its own codiceErrore element, and reading yields one entry per
        /// element.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("codiceErrore", Order=0)]
        public string[] codiceErrore { get; set; }
        /// <summary>
        /// These descriptions are read independently of the codes, so the two arrays may differ in
        /// length.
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

    /// <summary>
    /// Member names stand for element names in a choice identified by an ItemsElementName array, so
    /// they must match those names exactly. IncludeInSchema=false keeps this enum out of exported
    /// schemas.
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
    public partial class DatiProprietarioVeicoloLocatoType
    {
        /// <summary>
        /// Owner is either a natural person or a legal entity. On writing, the runtime type of Item
        /// picks the personaFisica or personaGiuridica element. On reading, the element found
        /// decides the type, so readers test Item with is or as.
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
        /// Each record becomes a separate locatario element with no wrapper around the list. A null
        /// or empty array writes none, and reading gives one entry per locatario found.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("locatario", Order=0)]
        public RecordLocatarioType[] locatari { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class RecordLocatarioType
    {
        /// <summary>
        /// Inside each locatario record, the XML element is datiLocatario even though the property
        /// is named locatari. Matching goes by the attribute's element name, not the property name.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("datiLocatario", Order=0)]
        public DatiProprietarioVeicoloLocatoType locatari { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiAssicurazioneType
    {
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMacchinaAgricolaLocataInputType
    {
        /// <summary>
        /// Only a TargaType fits here, written as targa. Any other value assigned to Item makes
        /// serialization throw.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("targa", typeof(TargaType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMacchinaAgricolaLocataType
    {
        /// <summary>
        /// Empty class: a non-null instance writes an empty login element, and a null one writes
        /// nothing.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public LoginType login { get; set; }
        /// <summary>
        /// The request body nests the plate inside this input block, after login. Order=1 keeps
        /// that sequence, and XmlSerializer needs an Order on every serialized member once one
        /// member uses it.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DettaglioMacchinaAgricolaLocataInputType dettaglioMacchinaAgricolaLocataInput { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMacchinaAgricolaLocataResponseType
    {
        /// <summary>
        /// The reply is a flat list in document order. Each entry's type shows which of the seven
        /// elements it came from, errore, DatiTecniciVeicolo, DatiAmministrativiVeicolo,
        /// datiAssicurazione, datiProprietario, datiLocatario or pdf. The element names are
        /// case-sensitive, and pdf arrives as base64 text decoded into byte[]. Callers search the
        /// list by type, not by position.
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
    /// ConfigurationName is the string an endpoint's contract attribute in the configuration file
    /// must carry for ClientBase to pick that endpoint.
    /// </summary>
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.dtt.it/xsd/INFOWS", ConfigurationName="dettaglioMacchinaAgricolaLocatarioClient.dettaglioMacchinaAgricolaLocataPortType")]
    public interface dettaglioMacchinaAgricolaLocataPortType
    {
        /// <summary>
        /// Action is sent as the SOAP action of each call. ReplyAction "*" accepts any reply
        /// action, and SupportFaults makes SOAP faults use XmlSerializer too.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="dettaglioMacchinaAgricolaLocata", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        dettaglioMacchinaAgricolaLocataResponse dettaglioMacchinaAgricolaLocata(dettaglioMacchinaAgricolaLocataRequest request);
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioMacchinaAgricolaLocataRequest
    {
        /// <summary>
        /// With IsWrapped=false, this element sits directly in the SOAP body under this name and
        /// namespace, with no operation wrapper.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioMacchinaAgricolaLocataRequest", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioMacchinaAgricolaLocataType Body;
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioMacchinaAgricolaLocataResponse
    {
        /// <summary>
        /// The reply body element of this name is read into Body the same way.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioMacchinaAgricolaLocataResponse", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioMacchinaAgricolaLocataResponseType Body;
    }

    /// <summary>Client of the dettaglioMacchinaAgricolaLocata operation; its endpoint is read from app.config by contract name.</summary>
    public partial class dettaglioMacchinaAgricolaLocataClient : System.ServiceModel.ClientBase<dettaglioMacchinaAgricolaLocataPortType>, dettaglioMacchinaAgricolaLocataPortType
    {
        /// <summary>
        /// ClientBase's default constructor resolves the endpoint from configuration through the
        /// contract's ConfigurationName, and throws if it can't find a matching one.
        /// </summary>
        public dettaglioMacchinaAgricolaLocataClient()
        {
        }

        /// <summary>
        /// This explicit implementation is callable only through the interface. It hands the
        /// message to the channel ClientBase creates, which performs the SOAP exchange.
        /// </summary>
        dettaglioMacchinaAgricolaLocataResponse dettaglioMacchinaAgricolaLocataPortType.dettaglioMacchinaAgricolaLocata(dettaglioMacchinaAgricolaLocataRequest request)
        {
            return base.Channel.dettaglioMacchinaAgricolaLocata(request);
        }

        /// <summary>
        /// Public entry point: it wraps the body in the message contract, sends it through the
        /// interface method above and unwraps the reply body. A service-side error arrives as an
        /// ErrorType in Items rather than as an exception.
        /// </summary>
        public DettaglioMacchinaAgricolaLocataResponseType dettaglioMacchinaAgricolaLocata(DettaglioMacchinaAgricolaLocataType request)
        {
            return ((dettaglioMacchinaAgricolaLocataPortType)this).dettaglioMacchinaAgricolaLocata(new dettaglioMacchinaAgricolaLocataRequest { Body = request }).Body;
        }
    }
}
