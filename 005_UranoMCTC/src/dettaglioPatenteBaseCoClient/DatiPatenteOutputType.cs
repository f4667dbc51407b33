namespace UranoMCTC.dettaglioPatenteBaseCoClient {
    [System.Serializable]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DatiPatenteOutputType : object, System.ComponentModel.INotifyPropertyChanged {

        private PatenteItalianaType patenteAttualeField;

        private string saldoPuntiPatenteField;

        private string motivoRichiestaField;

        private System.DateTime dataEmissioneField;

        private bool dataEmissioneFieldSpecified;

        private System.DateTime dataScadenzaField;

        private bool dataScadenzaFieldSpecified;

        private RecordAbilitazioniPatente[] listaAbilitazioniPatenteAttualeField;

        private DateScadenzaCqc dateScadenzaCqcField;

        private string infoAbilitazioneMotoField;

        private string indicazioniTagliandoCEEField;

        private string codAntifalsificazioneRinnovoValiditaField;

        private string codAntifalsificazioneTrasferimentoResidenzaField;

        private ListaPrescrizioniType listaPrescrizioniPatenteAttualeField;

        private RecordMessaggiType[] listaMessaggiField;

        [System.Xml.Serialization.XmlElementAttribute(Order = 0)]
        public PatenteItalianaType patenteAttuale {
            get {
                return this.patenteAttualeField;
            }
            set {
                this.patenteAttualeField = value;
                this.RaisePropertyChanged("patenteAttuale");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType = "integer", Order = 1)]
        public string saldoPuntiPatente {
            get {
                return this.saldoPuntiPatenteField;
            }
            set {
                this.saldoPuntiPatenteField = value;
                this.RaisePropertyChanged("saldoPuntiPatente");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Order = 2)]
        public string motivoRichiesta {
            get {
                return this.motivoRichiestaField;
            }
            set {
                this.motivoRichiestaField = value;
                this.RaisePropertyChanged("motivoRichiesta");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType = "date", Order = 3)]
        public System.DateTime dataEmissione {
            get {
                return this.dataEmissioneField;
            }
            set {
                this.dataEmissioneField = value;
                this.RaisePropertyChanged("dataEmissione");
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataEmissioneSpecified {
            get {
                return this.dataEmissioneFieldSpecified;
            }
            set {
                this.dataEmissioneFieldSpecified = value;
                this.RaisePropertyChanged("dataEmissioneSpecified");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType = "date", Order = 4)]
        public System.DateTime dataScadenza {
            get {
                return this.dataScadenzaField;
            }
            set {
                this.dataScadenzaField = value;
                this.RaisePropertyChanged("dataScadenza");
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataScadenzaSpecified {
            get {
                return this.dataScadenzaFieldSpecified;
            }
            set {
                this.dataScadenzaFieldSpecified = value;
                this.RaisePropertyChanged("dataScadenzaSpecified");
            }
        }

        [System.Xml.Serialization.XmlArrayAttribute(IsNullable = true, Order = 5)]
        [System.Xml.Serialization.XmlArrayItemAttribute("abilitazionePatente", IsNullable = false)]
        public RecordAbilitazioniPatente[] listaAbilitazioniPatenteAttuale {
            get {
                return this.listaAbilitazioniPatenteAttualeField;
            }
            set {
                this.listaAbilitazioniPatenteAttualeField = value;
                this.RaisePropertyChanged("listaAbilitazioniPatenteAttuale");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(IsNullable = true, Order = 6)]
        public DateScadenzaCqc dateScadenzaCqc {
            get {
                return this.dateScadenzaCqcField;
            }
            set {
                this.dateScadenzaCqcField = value;
                this.RaisePropertyChanged("dateScadenzaCqc");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Order = 7)]
        public string infoAbilitazioneMoto {
            get {
                return this.infoAbilitazioneMotoField;
            }
            set {
                this.infoAbilitazioneMotoField = value;
                this.RaisePropertyChanged("infoAbilitazioneMoto");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Order = 8)]
        public string indicazioniTagliandoCEE {
            get {
                return this.indicazioniTagliandoCEEField;
            }
            set {
                this.indicazioniTagliandoCEEField = value;
                this.RaisePropertyChanged("indicazioniTagliandoCEE");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Order = 9)]
        public string codAntifalsificazioneRinnovoValidita {
            get {
                return this.codAntifalsificazioneRinnovoValiditaField;
            }
            set {
                this.codAntifalsificazioneRinnovoValiditaField = value;
                this.RaisePropertyChanged("codAntifalsificazioneRinnovoValidita");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Order = 10)]
        public string codAntifalsificazioneTrasferimentoResidenza {
            get {
                return this.codAntifalsificazioneTrasferimentoResidenzaField;
            }
            set {
                this.codAntifalsificazioneTrasferimentoResidenzaField = value;
                this.RaisePropertyChanged("codAntifalsificazioneTrasferimentoResidenza");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(IsNullable = true, Order = 11)]
        public ListaPrescrizioniType listaPrescrizioniPatenteAttuale {
            get {
                return this.listaPrescrizioniPatenteAttualeField;
            }
            set {
                this.listaPrescrizioniPatenteAttualeField = value;
                this.RaisePropertyChanged("listaPrescrizioniPatenteAttuale");
            }
        }

        [System.Xml.Serialization.XmlArrayAttribute(IsNullable = true, Order = 12)]
        [System.Xml.Serialization.XmlArrayItemAttribute("messaggio", IsNullable = false)]
        public RecordMessaggiType[] listaMessaggi {
            get {
                return this.listaMessaggiField;
            }
            set {
                this.listaMessaggiField = value;
                this.RaisePropertyChanged("listaMessaggi");
            }
        }

        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;

        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}
