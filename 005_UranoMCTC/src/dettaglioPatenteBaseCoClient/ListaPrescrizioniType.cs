namespace UranoMCTC.dettaglioPatenteBaseCoClient {
    [System.Serializable]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class ListaPrescrizioniType : object, System.ComponentModel.INotifyPropertyChanged {

        private RecordPrescrizioniType[] prescrizioneField;

        private string descrizioneNotePrescrizioniTecnicheField;

        [System.Xml.Serialization.XmlElementAttribute("prescrizione", Order = 0)]
        public RecordPrescrizioniType[] prescrizione {
            get {
                return this.prescrizioneField;
            }
            set {
                this.prescrizioneField = value;
                this.RaisePropertyChanged("prescrizione");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(IsNullable = true, Order = 1)]
        public string descrizioneNotePrescrizioniTecniche {
            get {
                return this.descrizioneNotePrescrizioniTecnicheField;
            }
            set {
                this.descrizioneNotePrescrizioniTecnicheField = value;
                this.RaisePropertyChanged("descrizioneNotePrescrizioniTecniche");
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
