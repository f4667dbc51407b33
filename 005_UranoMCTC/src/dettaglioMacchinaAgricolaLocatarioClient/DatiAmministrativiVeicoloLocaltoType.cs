namespace UranoMCTC.dettaglioMacchinaAgricolaLocatarioClient
{
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public class DatiAmministrativiVeicoloLocaltoType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private string tipoEventoField;
        
        private System.DateTime dataRichiestaEventoField;
        
        private bool dataRichiestaEventoFieldSpecified;
        
        private string siglaUfficioOperazioneField;
        
        private string causaleEmissioneDocumentoField;
        
        private System.DateTime dataEmissioneDocumentoField;
        
        private bool dataEmissioneDocumentoFieldSpecified;
        
        private string numeroCartaCircolazioneField;
        
        private string targaPrecedenteField;
        
        private string codiceAntifalsificazioneTagliandoField;
        
        private string kmRilevatiRevisioneField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string TipoEvento {
            get {
                return this.tipoEventoField;
            }
            set {
                this.tipoEventoField = value;
                this.RaisePropertyChanged("TipoEvento");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=1)]
        public System.DateTime DataRichiestaEvento {
            get {
                return this.dataRichiestaEventoField;
            }
            set {
                this.dataRichiestaEventoField = value;
                this.RaisePropertyChanged("DataRichiestaEvento");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DataRichiestaEventoSpecified {
            get {
                return this.dataRichiestaEventoFieldSpecified;
            }
            set {
                this.dataRichiestaEventoFieldSpecified = value;
                this.RaisePropertyChanged("DataRichiestaEventoSpecified");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string SiglaUfficioOperazione {
            get {
                return this.siglaUfficioOperazioneField;
            }
            set {
                this.siglaUfficioOperazioneField = value;
                this.RaisePropertyChanged("SiglaUfficioOperazione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string CausaleEmissioneDocumento {
            get {
                return this.causaleEmissioneDocumentoField;
            }
            set {
                this.causaleEmissioneDocumentoField = value;
                this.RaisePropertyChanged("CausaleEmissioneDocumento");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=4)]
        public System.DateTime DataEmissioneDocumento {
            get {
                return this.dataEmissioneDocumentoField;
            }
            set {
                this.dataEmissioneDocumentoField = value;
                this.RaisePropertyChanged("DataEmissioneDocumento");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DataEmissioneDocumentoSpecified {
            get {
                return this.dataEmissioneDocumentoFieldSpecified;
            }
            set {
                this.dataEmissioneDocumentoFieldSpecified = value;
                this.RaisePropertyChanged("DataEmissioneDocumentoSpecified");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string NumeroCartaCircolazione {
            get {
                return this.numeroCartaCircolazioneField;
            }
            set {
                this.numeroCartaCircolazioneField = value;
                this.RaisePropertyChanged("NumeroCartaCircolazione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string TargaPrecedente {
            get {
                return this.targaPrecedenteField;
            }
            set {
                this.targaPrecedenteField = value;
                this.RaisePropertyChanged("TargaPrecedente");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string CodiceAntifalsificazioneTagliando {
            get {
                return this.codiceAntifalsificazioneTagliandoField;
            }
            set {
                this.codiceAntifalsificazioneTagliandoField = value;
                this.RaisePropertyChanged("CodiceAntifalsificazioneTagliando");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=8)]
        public string KmRilevatiRevisione {
            get {
                return this.kmRilevatiRevisioneField;
            }
            set {
                this.kmRilevatiRevisioneField = value;
                this.RaisePropertyChanged("KmRilevatiRevisione");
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
