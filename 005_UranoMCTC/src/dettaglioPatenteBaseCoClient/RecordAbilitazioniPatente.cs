namespace UranoMCTC.dettaglioPatenteBaseCoClient {
    [System.Serializable]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class RecordAbilitazioniPatente : object, System.ComponentModel.INotifyPropertyChanged {

        private string codiceAbilitazioneField;

        private System.DateTime dataConseguimentoAbilitazioneField;

        private string descrizioneAbilitazioneField;

        [System.Xml.Serialization.XmlElementAttribute(Order = 0)]
        public string codiceAbilitazione {
            get {
                return this.codiceAbilitazioneField;
            }
            set {
                this.codiceAbilitazioneField = value;
                this.RaisePropertyChanged("codiceAbilitazione");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType = "date", Order = 1)]
        public System.DateTime dataConseguimentoAbilitazione {
            get {
                return this.dataConseguimentoAbilitazioneField;
            }
            set {
                this.dataConseguimentoAbilitazioneField = value;
                this.RaisePropertyChanged("dataConseguimentoAbilitazione");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(Order = 2)]
        public string descrizioneAbilitazione {
            get {
                return this.descrizioneAbilitazioneField;
            }
            set {
                this.descrizioneAbilitazioneField = value;
                this.RaisePropertyChanged("descrizioneAbilitazione");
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
