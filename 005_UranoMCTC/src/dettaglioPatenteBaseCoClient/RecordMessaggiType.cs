namespace UranoMCTC.dettaglioPatenteBaseCoClient {
    [System.Serializable]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class RecordMessaggiType : object, System.ComponentModel.INotifyPropertyChanged {

        private string testoMessaggioField;

        [System.Xml.Serialization.XmlElementAttribute(Order = 0)]
        public string testoMessaggio {
            get {
                return this.testoMessaggioField;
            }
            set {
                this.testoMessaggioField = value;
                this.RaisePropertyChanged("testoMessaggio");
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
