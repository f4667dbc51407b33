namespace UranoMCTC.dettaglioAutoveicoloCoClient {
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DatiResidenzaType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private object[] itemsField;
        
        private ItemsChoiceType[] itemsElementNameField;
        
        private string indirizzoResidenzaField;
        
        private string condizioneResidenzaField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("comuneResidenza", typeof(string), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("datiResidenzaEstera", typeof(LuogoEsteroOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("provinciaResidenza", typeof(string), Order=0)]
        [System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemsElementName")]
        public object[] Items {
            get {
                return this.itemsField;
            }
            set {
                this.itemsField = value;
                this.RaisePropertyChanged("Items");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("ItemsElementName", Order=1)]
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public ItemsChoiceType[] ItemsElementName {
            get {
                return this.itemsElementNameField;
            }
            set {
                this.itemsElementNameField = value;
                this.RaisePropertyChanged("ItemsElementName");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string indirizzoResidenza {
            get {
                return this.indirizzoResidenzaField;
            }
            set {
                this.indirizzoResidenzaField = value;
                this.RaisePropertyChanged("indirizzoResidenza");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=3)]
        public string condizioneResidenza {
            get {
                return this.condizioneResidenzaField;
            }
            set {
                this.condizioneResidenzaField = value;
                this.RaisePropertyChanged("condizioneResidenza");
            }
        }
        
        /// <remarks/>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        /// <remarks/>
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}

namespace UranoMCTC.dettaglioAutoveicoloCoClient {
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class PersonaGiuridicaType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private string denominazionePersonaGiuridicaField;
        
        private string codiceFiscalePartitaIVAField;
        
        private string tipoSocietaField;
        
        private object itemField;
        
        private string indirizzoField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string denominazionePersonaGiuridica {
            get {
                return this.denominazionePersonaGiuridicaField;
            }
            set {
                this.denominazionePersonaGiuridicaField = value;
                this.RaisePropertyChanged("denominazionePersonaGiuridica");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string codiceFiscalePartitaIVA {
            get {
                return this.codiceFiscalePartitaIVAField;
            }
            set {
                this.codiceFiscalePartitaIVAField = value;
                this.RaisePropertyChanged("codiceFiscalePartitaIVA");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string tipoSocieta {
            get {
                return this.tipoSocietaField;
            }
            set {
                this.tipoSocietaField = value;
                this.RaisePropertyChanged("tipoSocieta");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("sedeEstera", typeof(LuogoEsteroOutputType), Order=3)]
        [System.Xml.Serialization.XmlElementAttribute("sedeItaliana", typeof(LuogoItalianoOutputType), Order=3)]
        public object Item {
            get {
                return this.itemField;
            }
            set {
                this.itemField = value;
                this.RaisePropertyChanged("Item");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string indirizzo {
            get {
                return this.indirizzoField;
            }
            set {
                this.indirizzoField = value;
                this.RaisePropertyChanged("indirizzo");
            }
        }
        
        /// <remarks/>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        /// <remarks/>
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}

namespace UranoMCTC.dettaglioAutoveicoloCoClient {
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class RecordSubLocatario : object, System.ComponentModel.INotifyPropertyChanged {
        
        private System.DateTime dataInizioProprietaVeicoloField;
        
        private bool dataInizioProprietaVeicoloFieldSpecified;
        
        private System.DateTime dataInzioIntestazioneProvvisoriaField;
        
        private bool dataInzioIntestazioneProvvisoriaFieldSpecified;
        
        private System.DateTime dataFineIntestazioneProvvisoriaField;
        
        private bool dataFineIntestazioneProvvisoriaFieldSpecified;
        
        private string descrizioneNoteField;
        
        private string codicePatenteEsteraField;
        
        private string descrizioneTutoreField;
        
        private string descrizioneEventoField;
        
        private string descrizionestatoEsteroPatenteField;
        
        private object itemField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=0)]
        public System.DateTime dataInizioProprietaVeicolo {
            get {
                return this.dataInizioProprietaVeicoloField;
            }
            set {
                this.dataInizioProprietaVeicoloField = value;
                this.RaisePropertyChanged("dataInizioProprietaVeicolo");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataInizioProprietaVeicoloSpecified {
            get {
                return this.dataInizioProprietaVeicoloFieldSpecified;
            }
            set {
                this.dataInizioProprietaVeicoloFieldSpecified = value;
                this.RaisePropertyChanged("dataInizioProprietaVeicoloSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=1)]
        public System.DateTime dataInzioIntestazioneProvvisoria {
            get {
                return this.dataInzioIntestazioneProvvisoriaField;
            }
            set {
                this.dataInzioIntestazioneProvvisoriaField = value;
                this.RaisePropertyChanged("dataInzioIntestazioneProvvisoria");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataInzioIntestazioneProvvisoriaSpecified {
            get {
                return this.dataInzioIntestazioneProvvisoriaFieldSpecified;
            }
            set {
                this.dataInzioIntestazioneProvvisoriaFieldSpecified = value;
                this.RaisePropertyChanged("dataInzioIntestazioneProvvisoriaSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=2)]
        public System.DateTime dataFineIntestazioneProvvisoria {
            get {
                return this.dataFineIntestazioneProvvisoriaField;
            }
            set {
                this.dataFineIntestazioneProvvisoriaField = value;
                this.RaisePropertyChanged("dataFineIntestazioneProvvisoria");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataFineIntestazioneProvvisoriaSpecified {
            get {
                return this.dataFineIntestazioneProvvisoriaFieldSpecified;
            }
            set {
                this.dataFineIntestazioneProvvisoriaFieldSpecified = value;
                this.RaisePropertyChanged("dataFineIntestazioneProvvisoriaSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string descrizioneNote {
            get {
                return this.descrizioneNoteField;
            }
            set {
                this.descrizioneNoteField = value;
                this.RaisePropertyChanged("descrizioneNote");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string codicePatenteEstera {
            get {
                return this.codicePatenteEsteraField;
            }
            set {
                this.codicePatenteEsteraField = value;
                this.RaisePropertyChanged("codicePatenteEstera");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string descrizioneTutore {
            get {
                return this.descrizioneTutoreField;
            }
            set {
                this.descrizioneTutoreField = value;
                this.RaisePropertyChanged("descrizioneTutore");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string descrizioneEvento {
            get {
                return this.descrizioneEventoField;
            }
            set {
                this.descrizioneEventoField = value;
                this.RaisePropertyChanged("descrizioneEvento");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string descrizionestatoEsteroPatente {
            get {
                return this.descrizionestatoEsteroPatenteField;
            }
            set {
                this.descrizionestatoEsteroPatenteField = value;
                this.RaisePropertyChanged("descrizionestatoEsteroPatente");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("personaFisica", typeof(PersonaFisicaType), Order=8)]
        [System.Xml.Serialization.XmlElementAttribute("personaGiuridica", typeof(PersonaGiuridicaType), Order=8)]
        public object Item {
            get {
                return this.itemField;
            }
            set {
                this.itemField = value;
                this.RaisePropertyChanged("Item");
            }
        }
        
        /// <remarks/>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        /// <remarks/>
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}

namespace UranoMCTC.dettaglioAutoveicoloCoClient {
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class SubLocatariVeicolo : object, System.ComponentModel.INotifyPropertyChanged {
        
        private System.DateTime subLocatariAlField;
        
        private RecordSubLocatario[] subLocatarioVeicoloField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=0)]
        public System.DateTime subLocatariAl {
            get {
                return this.subLocatariAlField;
            }
            set {
                this.subLocatariAlField = value;
                this.RaisePropertyChanged("subLocatariAl");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("subLocatarioVeicolo", Order=1)]
        public RecordSubLocatario[] subLocatarioVeicolo {
            get {
                return this.subLocatarioVeicoloField;
            }
            set {
                this.subLocatarioVeicoloField = value;
                this.RaisePropertyChanged("subLocatarioVeicolo");
            }
        }
        
        /// <remarks/>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        /// <remarks/>
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}

namespace UranoMCTC.dettaglioAutoveicoloCoClient {
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class RecordCronologiaIntestazioneProvvisoria : object, System.ComponentModel.INotifyPropertyChanged {
        
        private System.DateTime dataInizioProprietaVeicoloField;
        
        private bool dataInizioProprietaVeicoloFieldSpecified;
        
        private System.DateTime dataInzioIntestazioneProvvisoriaField;
        
        private bool dataInzioIntestazioneProvvisoriaFieldSpecified;
        
        private System.DateTime dataFineIntestazioneProvvisoriaField;
        
        private bool dataFineIntestazioneProvvisoriaFieldSpecified;
        
        private string descrizioneNoteField;
        
        private string codicePatenteEsteraField;
        
        private string descrizioneTutoreField;
        
        private string descrizioneEventoField;
        
        private string descrizionestatoEsteroPatenteField;
        
        private object itemField;
        
        private SubLocatariVeicolo subLocatariVeicoloField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=0)]
        public System.DateTime dataInizioProprietaVeicolo {
            get {
                return this.dataInizioProprietaVeicoloField;
            }
            set {
                this.dataInizioProprietaVeicoloField = value;
                this.RaisePropertyChanged("dataInizioProprietaVeicolo");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataInizioProprietaVeicoloSpecified {
            get {
                return this.dataInizioProprietaVeicoloFieldSpecified;
            }
            set {
                this.dataInizioProprietaVeicoloFieldSpecified = value;
                this.RaisePropertyChanged("dataInizioProprietaVeicoloSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=1)]
        public System.DateTime dataInzioIntestazioneProvvisoria {
            get {
                return this.dataInzioIntestazioneProvvisoriaField;
            }
            set {
                this.dataInzioIntestazioneProvvisoriaField = value;
                this.RaisePropertyChanged("dataInzioIntestazioneProvvisoria");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataInzioIntestazioneProvvisoriaSpecified {
            get {
                return this.dataInzioIntestazioneProvvisoriaFieldSpecified;
            }
            set {
                this.dataInzioIntestazioneProvvisoriaFieldSpecified = value;
                this.RaisePropertyChanged("dataInzioIntestazioneProvvisoriaSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=2)]
        public System.DateTime dataFineIntestazioneProvvisoria {
            get {
                return this.dataFineIntestazioneProvvisoriaField;
            }
            set {
                this.dataFineIntestazioneProvvisoriaField = value;
                this.RaisePropertyChanged("dataFineIntestazioneProvvisoria");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataFineIntestazioneProvvisoriaSpecified {
            get {
                return this.dataFineIntestazioneProvvisoriaFieldSpecified;
            }
            set {
                this.dataFineIntestazioneProvvisoriaFieldSpecified = value;
                this.RaisePropertyChanged("dataFineIntestazioneProvvisoriaSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string descrizioneNote {
            get {
                return this.descrizioneNoteField;
            }
            set {
                this.descrizioneNoteField = value;
                this.RaisePropertyChanged("descrizioneNote");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string codicePatenteEstera {
            get {
                return this.codicePatenteEsteraField;
            }
            set {
                this.codicePatenteEsteraField = value;
                this.RaisePropertyChanged("codicePatenteEstera");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string descrizioneTutore {
            get {
                return this.descrizioneTutoreField;
            }
            set {
                this.descrizioneTutoreField = value;
                this.RaisePropertyChanged("descrizioneTutore");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string descrizioneEvento {
            get {
                return this.descrizioneEventoField;
            }
            set {
                this.descrizioneEventoField = value;
                this.RaisePropertyChanged("descrizioneEvento");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string descrizionestatoEsteroPatente {
            get {
                return this.descrizionestatoEsteroPatenteField;
            }
            set {
                this.descrizionestatoEsteroPatenteField = value;
                this.RaisePropertyChanged("descrizionestatoEsteroPatente");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("personaFisica", typeof(PersonaFisicaType), Order=8)]
        [System.Xml.Serialization.XmlElementAttribute("personaGiuridica", typeof(PersonaGiuridicaType), Order=8)]
        public object Item {
            get {
                return this.itemField;
            }
            set {
                this.itemField = value;
                this.RaisePropertyChanged("Item");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=9)]
        public SubLocatariVeicolo subLocatariVeicolo {
            get {
                return this.subLocatariVeicoloField;
            }
            set {
                this.subLocatariVeicoloField = value;
                this.RaisePropertyChanged("subLocatariVeicolo");
            }
        }
        
        /// <remarks/>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        /// <remarks/>
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}

namespace UranoMCTC.dettaglioAutoveicoloCoClient {
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DatiAggiuntiviVeicoloType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private string lunghezzaVeicoloInMetriField;
        
        private string larghezzaVeicoloInMetriField;
        
        private string numeroPostiTotaliField;
        
        private string massaComplessivaInKGField;
        
        private string massaComplessivaRimorchioInKGField;
        
        private string taraInKGField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string lunghezzaVeicoloInMetri {
            get {
                return this.lunghezzaVeicoloInMetriField;
            }
            set {
                this.lunghezzaVeicoloInMetriField = value;
                this.RaisePropertyChanged("lunghezzaVeicoloInMetri");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string larghezzaVeicoloInMetri {
            get {
                return this.larghezzaVeicoloInMetriField;
            }
            set {
                this.larghezzaVeicoloInMetriField = value;
                this.RaisePropertyChanged("larghezzaVeicoloInMetri");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string numeroPostiTotali {
            get {
                return this.numeroPostiTotaliField;
            }
            set {
                this.numeroPostiTotaliField = value;
                this.RaisePropertyChanged("numeroPostiTotali");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string massaComplessivaInKG {
            get {
                return this.massaComplessivaInKGField;
            }
            set {
                this.massaComplessivaInKGField = value;
                this.RaisePropertyChanged("massaComplessivaInKG");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string massaComplessivaRimorchioInKG {
            get {
                return this.massaComplessivaRimorchioInKGField;
            }
            set {
                this.massaComplessivaRimorchioInKGField = value;
                this.RaisePropertyChanged("massaComplessivaRimorchioInKG");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string taraInKG {
            get {
                return this.taraInKGField;
            }
            set {
                this.taraInKGField = value;
                this.RaisePropertyChanged("taraInKG");
            }
        }
        
        /// <remarks/>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        /// <remarks/>
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}

namespace UranoMCTC.dettaglioAutoveicoloCoClient {
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DatiInstallazioneImpiantoFAPType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private System.DateTime dataEmissioneField;
        
        private bool dataEmissioneFieldSpecified;
        
        private System.DateTime dataRichiestaField;
        
        private bool dataRichiestaFieldSpecified;
        
        private string codiceAntifalsificazioneField;
        
        private string marcaOperativaField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=0)]
        public System.DateTime dataEmissione {
            get {
                return this.dataEmissioneField;
            }
            set {
                this.dataEmissioneField = value;
                this.RaisePropertyChanged("dataEmissione");
            }
        }
        
        /// <remarks/>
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
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=1)]
        public System.DateTime dataRichiesta {
            get {
                return this.dataRichiestaField;
            }
            set {
                this.dataRichiestaField = value;
                this.RaisePropertyChanged("dataRichiesta");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataRichiestaSpecified {
            get {
                return this.dataRichiestaFieldSpecified;
            }
            set {
                this.dataRichiestaFieldSpecified = value;
                this.RaisePropertyChanged("dataRichiestaSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string codiceAntifalsificazione {
            get {
                return this.codiceAntifalsificazioneField;
            }
            set {
                this.codiceAntifalsificazioneField = value;
                this.RaisePropertyChanged("codiceAntifalsificazione");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string marcaOperativa {
            get {
                return this.marcaOperativaField;
            }
            set {
                this.marcaOperativaField = value;
                this.RaisePropertyChanged("marcaOperativa");
            }
        }
        
        /// <remarks/>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        /// <remarks/>
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}

namespace UranoMCTC.dettaglioAutoveicoloCoClient {
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DatiInstallazioneImpiantoMetanoType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private System.DateTime dataEmissioneField;
        
        private bool dataEmissioneFieldSpecified;
        
        private System.DateTime dataRichiestaField;
        
        private bool dataRichiestaFieldSpecified;
        
        private string codiceAntifalsificazioneField;
        
        private string marcaOperativaField;
        
        private string ubicazioneImpiantoMetanoField;
        
        private string direttivaECEONUField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=0)]
        public System.DateTime dataEmissione {
            get {
                return this.dataEmissioneField;
            }
            set {
                this.dataEmissioneField = value;
                this.RaisePropertyChanged("dataEmissione");
            }
        }
        
        /// <remarks/>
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
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=1)]
        public System.DateTime dataRichiesta {
            get {
                return this.dataRichiestaField;
            }
            set {
                this.dataRichiestaField = value;
                this.RaisePropertyChanged("dataRichiesta");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataRichiestaSpecified {
            get {
                return this.dataRichiestaFieldSpecified;
            }
            set {
                this.dataRichiestaFieldSpecified = value;
                this.RaisePropertyChanged("dataRichiestaSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string codiceAntifalsificazione {
            get {
                return this.codiceAntifalsificazioneField;
            }
            set {
                this.codiceAntifalsificazioneField = value;
                this.RaisePropertyChanged("codiceAntifalsificazione");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string marcaOperativa {
            get {
                return this.marcaOperativaField;
            }
            set {
                this.marcaOperativaField = value;
                this.RaisePropertyChanged("marcaOperativa");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string ubicazioneImpiantoMetano {
            get {
                return this.ubicazioneImpiantoMetanoField;
            }
            set {
                this.ubicazioneImpiantoMetanoField = value;
                this.RaisePropertyChanged("ubicazioneImpiantoMetano");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("direttivaECE-ONU", Order=5)]
        public string direttivaECEONU {
            get {
                return this.direttivaECEONUField;
            }
            set {
                this.direttivaECEONUField = value;
                this.RaisePropertyChanged("direttivaECEONU");
            }
        }
        
        /// <remarks/>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        /// <remarks/>
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}

namespace UranoMCTC.dettaglioAutoveicoloCoClient {
    /// <remarks/>
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    public partial class DatiInstallazioneImpiantoGPLType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private System.DateTime dataEmissioneField;
        
        private bool dataEmissioneFieldSpecified;
        
        private System.DateTime dataRichiestaField;
        
        private bool dataRichiestaFieldSpecified;
        
        private string codiceAntifalsificazioneField;
        
        private string marcaOperativaField;
        
        private System.DateTime dataCollaudoImpiantoGPLField;
        
        private bool dataCollaudoImpiantoGPLFieldSpecified;
        
        private string ubicazioneImpiantoGPLField;
        
        private string matricolaSerbatoioGPLField;
        
        private string direttivaECEONUField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=0)]
        public System.DateTime dataEmissione {
            get {
                return this.dataEmissioneField;
            }
            set {
                this.dataEmissioneField = value;
                this.RaisePropertyChanged("dataEmissione");
            }
        }
        
        /// <remarks/>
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
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=1)]
        public System.DateTime dataRichiesta {
            get {
                return this.dataRichiestaField;
            }
            set {
                this.dataRichiestaField = value;
                this.RaisePropertyChanged("dataRichiesta");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataRichiestaSpecified {
            get {
                return this.dataRichiestaFieldSpecified;
            }
            set {
                this.dataRichiestaFieldSpecified = value;
                this.RaisePropertyChanged("dataRichiestaSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string codiceAntifalsificazione {
            get {
                return this.codiceAntifalsificazioneField;
            }
            set {
                this.codiceAntifalsificazioneField = value;
                this.RaisePropertyChanged("codiceAntifalsificazione");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string marcaOperativa {
            get {
                return this.marcaOperativaField;
            }
            set {
                this.marcaOperativaField = value;
                this.RaisePropertyChanged("marcaOperativa");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=4)]
        public System.DateTime dataCollaudoImpiantoGPL {
            get {
                return this.dataCollaudoImpiantoGPLField;
            }
            set {
                this.dataCollaudoImpiantoGPLField = value;
                this.RaisePropertyChanged("dataCollaudoImpiantoGPL");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataCollaudoImpiantoGPLSpecified {
            get {
                return this.dataCollaudoImpiantoGPLFieldSpecified;
            }
            set {
                this.dataCollaudoImpiantoGPLFieldSpecified = value;
                this.RaisePropertyChanged("dataCollaudoImpiantoGPLSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string ubicazioneImpiantoGPL {
            get {
                return this.ubicazioneImpiantoGPLField;
            }
            set {
                this.ubicazioneImpiantoGPLField = value;
                this.RaisePropertyChanged("ubicazioneImpiantoGPL");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string matricolaSerbatoioGPL {
            get {
                return this.matricolaSerbatoioGPLField;
            }
            set {
                this.matricolaSerbatoioGPLField = value;
                this.RaisePropertyChanged("matricolaSerbatoioGPL");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("direttivaECE-ONU", Order=7)]
        public string direttivaECEONU {
            get {
                return this.direttivaECEONUField;
            }
            set {
                this.direttivaECEONUField = value;
                this.RaisePropertyChanged("direttivaECEONU");
            }
        }
        
        /// <remarks/>
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        /// <remarks/>
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
}
