// Client of the registry's INFOWS service for operating machine lessees (dettaglioMacchinaOperatriceLocata):
// the types and members the Models use, serialized with XmlSerializer (namespace http://www.dtt.it/xsd/INFOWS).
namespace UranoMCTC.dettaglioMacchinaOperatriceLocatarioClient
{
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ErrorType
    {
        /// <summary>
        /// Each code becomes a separate codiceErrore element, and a null or empty array writes
        /// none.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("codiceErrore", Order=0)]
        public string[] codiceErrore { get; set; }
        /// <summary>
        /// This array is parsed independently of codiceErrore, so the type itself does not keep the
        /// two the same length.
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
        /// A choice between luogoEstero and luogoItaliano, told apart by the runtime type of Item.
        /// A value of any other type makes serialization throw.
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
        /// The birth element is either annoNascita, a gYear string such as "1970", or dataNascita,
        /// a DateTime. With DataType date only the day is written, and any time part is lost.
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
    /// Each member names one element of PersonaFisicaVeicoloLocatoType.Items, and the names must
    /// match those element names exactly. IncludeInSchema=false keeps the enum out of exported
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
    public partial class PersonaFisicaVeicoloLocatoType
    {
        /// <summary>
        /// Identity data comes first and is omitted on writing when null.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public AnagraficaType anagrafica { get; set; }
        /// <summary>
        /// comuneResidenza and provinciaResidenza both hold strings, so the runtime type can't
        /// choose between them. XmlChoiceIdentifier makes the serializer take each entry's element
        /// name from ItemsElementName at the same index. For example, Items of two strings with
        /// ItemsElementName {provinciaResidenza, comuneResidenza} writes the first string as
        /// provinciaResidenza and the second as comuneResidenza.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("comuneResidenza", typeof(string), Order=1)]
        [System.Xml.Serialization.XmlElementAttribute("datiResidenzaEstera", typeof(LuogoEsteroOutputType), Order=1)]
        [System.Xml.Serialization.XmlElementAttribute("provinciaResidenza", typeof(string), Order=1)]
        [System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")]
        public object[] Items { get; set; }
        /// <summary>
        /// This array runs parallel to Items and is filled on reading. When writing, it needs one
        /// entry per item. XmlIgnore keeps the array itself out of the XML.
        /// </summary>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ItemsChoiceType[] ItemsElementName { get; set; }
        /// <summary>
        /// The address element is written after all residence choice elements, because its Order
        /// value is higher than theirs.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string indirizzoResidenza { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class PersonaGiuridicaVeicoloLocatoType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string denominazionePersonaGiuridica { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string codiceFiscalePartitaIVA { get; set; }
        /// <summary>
        /// Registered office is either sedeEstera or sedeItaliana, picked by the runtime type of
        /// Item.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("sedeEstera", typeof(LuogoEsteroOutputType), Order=2)]
        [System.Xml.Serialization.XmlElementAttribute("sedeItaliana", typeof(LuogoItalianoOutputType), Order=2)]
        public object Item { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string indirizzo { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiProprietarioVeicoloLocatoType
    {
        /// <summary>
        /// Owner is either personaFisica or personaGiuridica, chosen by the runtime type on writing
        /// and by the element found on reading.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("personaFisica", typeof(PersonaFisicaVeicoloLocatoType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("personaGiuridica", typeof(PersonaGiuridicaVeicoloLocatoType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMacchinaOperatriceLocataInputType
    {
        /// <summary>
        /// Unlike a separate input block, login and the plate sit together in the same type that
        /// forms the request body. An empty LoginType instance writes an empty login element, and
        /// null writes none.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public LoginType login { get; set; }
        /// <summary>
        /// Item accepts only a TargaType, written as targa after login.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("targa", typeof(TargaType), Order=1)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMacchinaOperatriceLocataResponseType
    {
        /// <summary>
        /// The reply list holds errore entries as ErrorType and output entries as
        /// DettaglioMacchinaOperatriceLocataOutput, in document order. Callers check each entry's
        /// type.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("errore", typeof(ErrorType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("dettaglioMacchinaOperatriceLocataOutput", typeof(DettaglioMacchinaOperatriceLocataOutput), Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioMacchinaOperatriceLocataOutput
    {
        /// <summary>
        /// The output carries only the owner block, which is read into the choice type above.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public DatiProprietarioVeicoloLocatoType datiProprietario { get; set; }
    }

    /// <summary>
    /// The contract attribute of an endpoint in the configuration file must equal ConfigurationName
    /// for ClientBase to bind to it.
    /// </summary>
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.dtt.it/xsd/INFOWS", ConfigurationName="dettaglioMacchinaOperatriceLocatarioClient.dettaglioMacchinaOperatriceLocataPortType")]
    public interface dettaglioMacchinaOperatriceLocataPortType
    {
        /// <summary>
        /// Action becomes the SOAP action of the request. ReplyAction "*" takes any reply action,
        /// and SupportFaults reads faults with XmlSerializer.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="dettaglioMacchinaOperatriceLocata", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        dettaglioMacchinaOperatriceLocataResponse dettaglioMacchinaOperatriceLocata(dettaglioMacchinaOperatriceLocataRequest request);
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioMacchinaOperatriceLocataRequest
    {
        /// <summary>
        /// With IsWrapped=false, Body is written directly as the SOAP body element under this name
        /// and namespace.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioMacchinaOperatriceLocataRequest", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioMacchinaOperatriceLocataInputType Body;
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioMacchinaOperatriceLocataResponse
    {
        /// <summary>
        /// The reply's body element with this name is deserialized into Body.
        /// </summary>
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioMacchinaOperatriceLocataResponse", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioMacchinaOperatriceLocataResponseType Body;
    }

    /// <summary>Client of the dettaglioMacchinaOperatriceLocata operation; its endpoint is read from app.config by contract name.</summary>
    public partial class dettaglioMacchinaOperatriceLocataClient : System.ServiceModel.ClientBase<dettaglioMacchinaOperatriceLocataPortType>, dettaglioMacchinaOperatriceLocataPortType
    {
        /// <summary>
        /// The default ClientBase constructor reads the endpoint for this contract from
        /// configuration and throws when it finds no match.
        /// </summary>
        public dettaglioMacchinaOperatriceLocataClient()
        {
        }

        /// <summary>
        /// This explicit implementation is reachable only through the interface. It forwards the
        /// message to the channel that ClientBase opens.
        /// </summary>
        dettaglioMacchinaOperatriceLocataResponse dettaglioMacchinaOperatriceLocataPortType.dettaglioMacchinaOperatriceLocata(dettaglioMacchinaOperatriceLocataRequest request)
        {
            return base.Channel.dettaglioMacchinaOperatriceLocata(request);
        }

        /// <summary>
        /// Callers pass the input type directly. This method wraps it in the request contract,
        /// calls the interface method above and returns only the reply body, where errors show up
        /// as ErrorType entries rather than exceptions.
        /// </summary>
        public DettaglioMacchinaOperatriceLocataResponseType dettaglioMacchinaOperatriceLocata(DettaglioMacchinaOperatriceLocataInputType request)
        {
            return ((dettaglioMacchinaOperatriceLocataPortType)this).dettaglioMacchinaOperatriceLocata(new dettaglioMacchinaOperatriceLocataRequest { Body = request }).Body;
        }
    }
}
