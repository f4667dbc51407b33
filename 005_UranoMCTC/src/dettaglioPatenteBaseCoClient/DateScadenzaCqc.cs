namespace UranoMCTC.dettaglioPatenteBaseCoClient {
    [System.Serializable]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace = "http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DateScadenzaCqc : object, System.ComponentModel.INotifyPropertyChanged {

        private System.DateTime dataScadenzaCqcMerciField;

        private bool dataScadenzaCqcMerciFieldSpecified;

        private System.DateTime dataScadenzaCqcPersoneField;

        private bool dataScadenzaCqcPersoneFieldSpecified;

        private System.DateTime dataScadenzaCqcEsetraMerciField;

        private bool dataScadenzaCqcEsetraMerciFieldSpecified;

        private System.DateTime dataScadenzaCqcEsteraPersoneField;

        private bool dataScadenzaCqcEsteraPersoneFieldSpecified;

        [System.Xml.Serialization.XmlElementAttribute(DataType = "date", Order = 0)]
        public System.DateTime dataScadenzaCqcMerci {
            get {
                return this.dataScadenzaCqcMerciField;
            }
            set {
                this.dataScadenzaCqcMerciField = value;
                this.RaisePropertyChanged("dataScadenzaCqcMerci");
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataScadenzaCqcMerciSpecified {
            get {
                return this.dataScadenzaCqcMerciFieldSpecified;
            }
            set {
                this.dataScadenzaCqcMerciFieldSpecified = value;
                this.RaisePropertyChanged("dataScadenzaCqcMerciSpecified");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType = "date", Order = 1)]
        public System.DateTime dataScadenzaCqcPersone {
            get {
                return this.dataScadenzaCqcPersoneField;
            }
            set {
                this.dataScadenzaCqcPersoneField = value;
                this.RaisePropertyChanged("dataScadenzaCqcPersone");
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataScadenzaCqcPersoneSpecified {
            get {
                return this.dataScadenzaCqcPersoneFieldSpecified;
            }
            set {
                this.dataScadenzaCqcPersoneFieldSpecified = value;
                this.RaisePropertyChanged("dataScadenzaCqcPersoneSpecified");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType = "date", Order = 2)]
        public System.DateTime dataScadenzaCqcEsetraMerci {
            get {
                return this.dataScadenzaCqcEsetraMerciField;
            }
            set {
                this.dataScadenzaCqcEsetraMerciField = value;
                this.RaisePropertyChanged("dataScadenzaCqcEsetraMerci");
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataScadenzaCqcEsetraMerciSpecified {
            get {
                return this.dataScadenzaCqcEsetraMerciFieldSpecified;
            }
            set {
                this.dataScadenzaCqcEsetraMerciFieldSpecified = value;
                this.RaisePropertyChanged("dataScadenzaCqcEsetraMerciSpecified");
            }
        }

        [System.Xml.Serialization.XmlElementAttribute(DataType = "date", Order = 3)]
        public System.DateTime dataScadenzaCqcEsteraPersone {
            get {
                return this.dataScadenzaCqcEsteraPersoneField;
            }
            set {
                this.dataScadenzaCqcEsteraPersoneField = value;
                this.RaisePropertyChanged("dataScadenzaCqcEsteraPersone");
            }
        }

        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataScadenzaCqcEsteraPersoneSpecified {
            get {
                return this.dataScadenzaCqcEsteraPersoneFieldSpecified;
            }
            set {
                this.dataScadenzaCqcEsteraPersoneFieldSpecified = value;
                this.RaisePropertyChanged("dataScadenzaCqcEsteraPersoneSpecified");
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
