// Client of the registry's INFOWS service for car details (dettaglioAutoveicoloBase):
// the types and members the Models use, serialized with XmlSerializer (namespace http://www.dtt.it/xsd/INFOWS).
namespace UranoMCTC.dettaglioAutoVeicoloClient
{
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ErrorType
    {
        /// <summary>
        /// Each repeated codiceErrore or descrizioneErrore element becomes one array item, and
        /// Order places every code before every description in the XML.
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
        /// These classes share names with those in dettaglioAutoveicoloCoClient but are separate
        /// types. An object built for one client cannot go into the other's request.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string numeroTarga { get; set; }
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
        /// Item is typed object but maps only TargaType to the targa element. XmlSerializer throws
        /// when it serializes any other type put here.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("targa", typeof(TargaType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioAutoveicoloBaseType
    {
        /// <summary>
        /// LoginType declares no members, so login is written as an empty element.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public LoginType login { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public DettaglioAutoveicoloBaseInputType dettaglioAutoveicoloBaseInput { get; set; }
        /// <summary>
        /// A plain bool with no pdfSpecified partner, so the element is written on every request,
        /// as false when it is not set.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public bool pdf { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioAutoveicoloBaseResponseType
    {
        /// <summary>
        /// The two mappings share Order 0 as a choice. A child named errore is read as ErrorType
        /// and one named dettaglioVeicoloBaseOutput as DettaglioVeicoloBaseOutputType, so callers
        /// test each item's type.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("errore", typeof(ErrorType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("dettaglioVeicoloBaseOutput", typeof(DettaglioVeicoloBaseOutputType), Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioVeicoloBaseOutputType
    {
        [System.Xml.Serialization.XmlElementAttribute("datiVeicoloBase", typeof(DatiVeicoloBaseOutputType), Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiVeicoloBaseOutputType
    {
        /// <summary>
        /// The model lies three levels down. Body.Items holds a DettaglioVeicoloBaseOutputType,
        /// whose Items hold a DatiVeicoloBaseOutputType, and datiVeicolo.modelloVeicolo is the
        /// text.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public DatiVeicoloType datiVeicolo { get; set; }
    }

    /// <summary>
    /// The parameterless constructor looks for the config endpoint whose contract equals this
    /// ConfigurationName, and throws when none matches or more than one does.
    /// </summary>
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.dtt.it/xsd/INFOWS", ConfigurationName="dettaglioAutoVeicoloClient.dettaglioAutoveicoloBasePortType")]
    public interface dettaglioAutoveicoloBasePortType
    {
        /// <summary>
        /// Action is the SOAP action sent with the call. ReplyAction "*" accepts a reply with any
        /// action, and SupportFaults makes faults read with XmlSerializer too.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="dettaglioAutoveicoloBase", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        dettaglioAutoveicoloBaseResponse dettaglioAutoveicoloBase(dettaglioAutoveicoloBaseRequest request);
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioAutoveicoloBaseRequest
    {
        /// <summary>
        /// IsWrapped=false puts this element directly in the SOAP body, named by Name and not by
        /// the type.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioAutoveicoloBaseRequest", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioAutoveicoloBaseType Body;
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioAutoveicoloBaseResponse
    {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioAutoveicoloBaseResponse", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioAutoveicoloBaseResponseType Body;
    }

    /// <summary>Client of the dettaglioAutoveicoloBase operation; its endpoint is read from app.config by contract name.</summary>
    public partial class dettaglioAutoveicoloBaseClient : System.ServiceModel.ClientBase<dettaglioAutoveicoloBasePortType>, dettaglioAutoveicoloBasePortType
    {
        public dettaglioAutoveicoloBaseClient()
        {
        }

        dettaglioAutoveicoloBaseResponse dettaglioAutoveicoloBasePortType.dettaglioAutoveicoloBase(dettaglioAutoveicoloBaseRequest request)
        {
            // ClientBase opens the channel on first use. An exception here can leave the client
            // Faulted, the state that Chiudi in ServiceModelExtensions handles.
            return base.Channel.dettaglioAutoveicoloBase(request);
        }

        public DettaglioAutoveicoloBaseResponseType dettaglioAutoveicoloBase(DettaglioAutoveicoloBaseType request)
        {
            // Wraps the body in the message contract and returns only the reply's Body, so callers
            // deal only with the XML types. An errore item in the reply arrives as data, not as an
            // exception.
            return ((dettaglioAutoveicoloBasePortType)this).dettaglioAutoveicoloBase(new dettaglioAutoveicoloBaseRequest { Body = request }).Body;
        }
    }
}
