// Client of the registry's INFOWS service for driving licences (dettaglioPatente):
// the types and members the Models use, serialized with XmlSerializer (namespace http://www.dtt.it/xsd/INFOWS).
namespace UranoMCTC.dettaglioPatenteBaseCoClient
{
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ErrorType
    {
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
        [System.Xml.Serialization.XmlElementAttribute("luogoEstero", typeof(LuogoEsteroOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("luogoItaliano", typeof(LuogoItalianoOutputType), Order=0)]
        public object Item { get; set; }
    }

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
    public partial class TipoTrattamentoAnagraficaSpecialeType
    {
        /// <summary>
        /// Held as a string even though the schema type is positiveInteger. IsNullable=true means a
        /// null value is sent as an element marked xsi:nil="true" rather than left out.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(DataType="positiveInteger", IsNullable=true, Order=0)]
        public string tipoAnagraficaSpeciale { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class PatenteItalianaType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string numeroPatente { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LuogoItalianoInputType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string siglaProvincia { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string descrizioneComune { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public enum OrigineNascitaType
    {
        I,
        E,
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class AnagraficaRicercaType
    {
        /// <summary>
        /// Order places cognome before nome here, the reverse of the output-side AnagraficaType.
        /// Changing the Order values would change the element sequence the service receives.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string cognome { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string nome { get; set; }
        /// <summary>
        /// Only a DateTime is accepted, sent as dataNascita in yyyy-MM-dd form with no time part.
        /// Because the property is typed object, assigning a string compiles but throws at
        /// serialization.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("dataNascita", typeof(System.DateTime), DataType="date", Order=2)]
        public object Item { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public OrigineNascitaType origineNascita { get; set; }
        /// <summary>
        /// A second choice at Order=4: a string becomes codiceStatoEstero and a
        /// LuogoItalianoInputType becomes luogoNascitaItaliano. Nothing in this type ties this
        /// choice to origineNascita, so each is set on its own.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("codiceStatoEstero", typeof(string), Order=4)]
        [System.Xml.Serialization.XmlElementAttribute("luogoNascitaItaliano", typeof(LuogoItalianoInputType), Order=4)]
        public object Item1 { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class AmbitoPatenteInputType
    {
        /// <summary>
        /// The search key is exactly one of three: an AnagraficaRicercaType sent as anagrafica, a
        /// string sent as codiceFiscale, or a PatenteItalianaType sent as patente. For example,
        /// Item = "ABC" goes out as a codiceFiscale element with text ABC.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("anagrafica", typeof(AnagraficaRicercaType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("codiceFiscale", typeof(string), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("patente", typeof(PatenteItalianaType), Order=0)]
        public object Item { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioPatenteRequestType
    {
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public LoginType login { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public AmbitoPatenteInputType ambitoPatenteBase { get; set; }
        /// <summary>
        /// Both bool flags are always sent, with false written out explicitly.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public bool pdf { get; set; }
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public bool pdfAnteprimaPatente { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioPatenteResponseType
    {
        /// <summary>
        /// The entries are ErrorType or DettaglioPatenteBaseOutputType objects in document order,
        /// so errors are found by type, not by position.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("errore", typeof(ErrorType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("dettaglioPatenteOutput", typeof(DettaglioPatenteBaseOutputType), Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DettaglioPatenteBaseOutputType
    {
        /// <summary>
        /// Another flat list: each entry's runtime type (AnagraficaType, DatiResidenzaType,
        /// DatiPatenteOutputType or ListaCronologiaPatentiType) names its section. Sections absent
        /// from a reply simply have no entry.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("anagrafica", typeof(AnagraficaType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("residenza", typeof(DatiResidenzaType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("datiPatente", typeof(DatiPatenteOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("cronologiaPatenti", typeof(ListaCronologiaPatentiType), Order=0)]
        public object[] Items { get; set; }
    }

    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class ListaCronologiaPatentiType
    {
        /// <summary>
        /// Each earlier record is one patentePrecedente element with no extra wrapper. When none
        /// arrive, the array gets no entries.
        /// </summary>
        [System.Xml.Serialization.XmlElementAttribute("patentePrecedente", Order=0)]
        public RecordCronologiaPatenti[] patentePrecedente { get; set; }
    }

    /// <summary>
    /// The configured endpoint's contract attribute must equal
    /// dettaglioPatenteBaseCoClient.dettaglioPatentePortType.
    /// </summary>
    [System.ServiceModel.ServiceContractAttribute(Namespace="http://www.dtt.it/xsd/INFOWS", ConfigurationName="dettaglioPatenteBaseCoClient.dettaglioPatentePortType")]
    public interface dettaglioPatentePortType
    {
        /// <summary>
        /// The dettaglioPatente Action string is sent as the SOAP action. XmlSerializer formatting
        /// makes the attributes above govern the body.
        /// </summary>
        [System.ServiceModel.OperationContractAttribute(Action="dettaglioPatente", ReplyAction="*")]
        [System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults=true)]
        dettaglioPatenteResponse dettaglioPatente(dettaglioPatenteRequest request);
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioPatenteRequest
    {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioPatenteRequest", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioPatenteRequestType Body;
    }

    [System.ServiceModel.MessageContractAttribute(IsWrapped=false)]
    public partial class dettaglioPatenteResponse
    {
        [System.ServiceModel.MessageBodyMemberAttribute(Name="dettaglioPatenteResponse", Namespace="http://www.dtt.it/xsd/INFOWS", Order=0)]
        public DettaglioPatenteResponseType Body;
    }

    /// <summary>Client of the dettaglioPatente operation; its endpoint is read from app.config by contract name.</summary>
    public partial class dettaglioPatenteBaseClient : System.ServiceModel.ClientBase<dettaglioPatentePortType>, dettaglioPatentePortType
    {
        /// <summary>
        /// Resolves the single configured endpoint for dettaglioPatentePortType and throws when
        /// there is none or more than one.
        /// </summary>
        public dettaglioPatenteBaseClient()
        {
        }

        dettaglioPatenteResponse dettaglioPatentePortType.dettaglioPatente(dettaglioPatenteRequest request)
        {
            return base.Channel.dettaglioPatente(request);
        }

        public DettaglioPatenteResponseType dettaglioPatente(DettaglioPatenteRequestType request)
        {
            // For example, a DettaglioPatenteRequestType with ambitoPatenteBase.Item = new
            // PatenteItalianaType { numeroPatente = "X" }, pdf and pdfAnteprimaPatente is wrapped
            // in dettaglioPatenteRequest and sent, and the reply's Body is returned as it is. SOAP
            // faults surface as exceptions from this call.
            return ((dettaglioPatentePortType)this).dettaglioPatente(new dettaglioPatenteRequest { Body = request }).Body;
        }
    }
}
