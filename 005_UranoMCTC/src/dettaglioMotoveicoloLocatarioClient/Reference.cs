namespace UranoMCTC.dettaglioMotoveicoloLocatarioClient {
    
    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LuogoOutputType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private object itemField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute("luogoEstero", typeof(LuogoEsteroOutputType), Order=0)]
        [System.Xml.Serialization.XmlElementAttribute("luogoItaliano", typeof(LuogoItalianoOutputType), Order=0)]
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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LuogoEsteroOutputType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private string localitaEsteraField;
        
        private string codiceInternazionaleEsteroField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string localitaEstera {
            get {
                return this.localitaEsteraField;
            }
            set {
                this.localitaEsteraField = value;
                this.RaisePropertyChanged("localitaEstera");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string codiceInternazionaleEstero {
            get {
                return this.codiceInternazionaleEsteroField;
            }
            set {
                this.codiceInternazionaleEsteroField = value;
                this.RaisePropertyChanged("codiceInternazionaleEstero");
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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class LuogoItalianoOutputType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private string siglaProvinciaField;
        
        private string descrizioneComuneField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string siglaProvincia {
            get {
                return this.siglaProvinciaField;
            }
            set {
                this.siglaProvinciaField = value;
                this.RaisePropertyChanged("siglaProvincia");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string descrizioneComune {
            get {
                return this.descrizioneComuneField;
            }
            set {
                this.descrizioneComuneField = value;
                this.RaisePropertyChanged("descrizioneComune");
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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class PersonaGiuridicaVeicoloLocatoType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private string denominazionePersonaGiuridicaField;
        
        private string codiceFiscalePartitaIVAField;
        
        private string tipoSocietaField;
        
        private object itemField;
        
        private string indirizzoField;
        
        private string codiceIstatComuneResidenzaField;
        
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
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string codiceIstatComuneResidenza {
            get {
                return this.codiceIstatComuneResidenzaField;
            }
            set {
                this.codiceIstatComuneResidenzaField = value;
                this.RaisePropertyChanged("codiceIstatComuneResidenza");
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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiAssicurazioneType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private System.DateTime dataScadenzaAssicurazioneField;
        
        private bool dataScadenzaAssicurazioneFieldSpecified;
        
        private string veicoloAssicuraztoField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=0)]
        public System.DateTime dataScadenzaAssicurazione {
            get {
                return this.dataScadenzaAssicurazioneField;
            }
            set {
                this.dataScadenzaAssicurazioneField = value;
                this.RaisePropertyChanged("dataScadenzaAssicurazione");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool dataScadenzaAssicurazioneSpecified {
            get {
                return this.dataScadenzaAssicurazioneFieldSpecified;
            }
            set {
                this.dataScadenzaAssicurazioneFieldSpecified = value;
                this.RaisePropertyChanged("dataScadenzaAssicurazioneSpecified");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string veicoloAssicurazto {
            get {
                return this.veicoloAssicuraztoField;
            }
            set {
                this.veicoloAssicuraztoField = value;
                this.RaisePropertyChanged("veicoloAssicurazto");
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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiAmministrativiVeicoloLocaltoType : object, System.ComponentModel.INotifyPropertyChanged {
        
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
        
        /// <remarks/>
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
        
        /// <remarks/>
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
        
        /// <remarks/>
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
        
        /// <remarks/>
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
        
        /// <remarks/>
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
        
        /// <remarks/>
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
        
        /// <remarks/>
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
        
        /// <remarks/>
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
        
        /// <remarks/>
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
        
        /// <remarks/>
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
        
        /// <remarks/>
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

    /// <remarks/>
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public partial class DatiTecniciVeicoloLocatoType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private string alimentazioneField;
        
        private string cilindrataInCentimetriCubiField;
        
        private string kwField;
        
        private string taraInKGField;
        
        private string cavalliFiscaliField;
        
        private string tipoCambioField;
        
        private string pneumaticiField;
        
        private string numeroAssiField;
        
        private string distanzaPrimoInterasseInMetriField;
        
        private string distanzaSecondoInterasseInMetriField;
        
        private string distanzaTerzoInterasseInMetriField;
        
        private string distanzaQuartoInterasseInMetriField;
        
        private string numeroPostiTotaliField;
        
        private string lunghezzaVeicoloInMetriField;
        
        private string larghezzaVeicoloInMetriField;
        
        private string sbalzoPosterioreInMetriField;
        
        private string massaComplessivaInKGField;
        
        private string emissioneTecnologiaInnovativaField;
        
        private string massaRimorchiabileInKGField;
        
        private string flagAnnullamentoMassaRimorchiabileField;
        
        private string rapportoTrasmissioneField;
        
        private string descrizioneSiglaMotoreField;
        
        private string decibelField;
        
        private string numeroGiriMotoreField;
        
        private string nOXField;
        
        private string particolatoField;
        
        private string coefficienteAssorbimentoCorrettoField;
        
        private string cO2Field;
        
        private string rapportoPotenzaTaraField;
        
        private string portataUtileField;
        
        private string descrizioneCarrozzeriaField;
        
        private string codiceCarrozzeriaField;
        
        private string categoriaInternazionaleField;
        
        private string carreggiataInMetriField;
        
        private string denominazioneCommercialeVeicoloField;
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string Alimentazione {
            get {
                return this.alimentazioneField;
            }
            set {
                this.alimentazioneField = value;
                this.RaisePropertyChanged("Alimentazione");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string CilindrataInCentimetriCubi {
            get {
                return this.cilindrataInCentimetriCubiField;
            }
            set {
                this.cilindrataInCentimetriCubiField = value;
                this.RaisePropertyChanged("CilindrataInCentimetriCubi");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string Kw {
            get {
                return this.kwField;
            }
            set {
                this.kwField = value;
                this.RaisePropertyChanged("Kw");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string TaraInKG {
            get {
                return this.taraInKGField;
            }
            set {
                this.taraInKGField = value;
                this.RaisePropertyChanged("TaraInKG");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string CavalliFiscali {
            get {
                return this.cavalliFiscaliField;
            }
            set {
                this.cavalliFiscaliField = value;
                this.RaisePropertyChanged("CavalliFiscali");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=5)]
        public string TipoCambio {
            get {
                return this.tipoCambioField;
            }
            set {
                this.tipoCambioField = value;
                this.RaisePropertyChanged("TipoCambio");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string Pneumatici {
            get {
                return this.pneumaticiField;
            }
            set {
                this.pneumaticiField = value;
                this.RaisePropertyChanged("Pneumatici");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string NumeroAssi {
            get {
                return this.numeroAssiField;
            }
            set {
                this.numeroAssiField = value;
                this.RaisePropertyChanged("NumeroAssi");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=8)]
        public string DistanzaPrimoInterasseInMetri {
            get {
                return this.distanzaPrimoInterasseInMetriField;
            }
            set {
                this.distanzaPrimoInterasseInMetriField = value;
                this.RaisePropertyChanged("DistanzaPrimoInterasseInMetri");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=9)]
        public string DistanzaSecondoInterasseInMetri {
            get {
                return this.distanzaSecondoInterasseInMetriField;
            }
            set {
                this.distanzaSecondoInterasseInMetriField = value;
                this.RaisePropertyChanged("DistanzaSecondoInterasseInMetri");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=10)]
        public string DistanzaTerzoInterasseInMetri {
            get {
                return this.distanzaTerzoInterasseInMetriField;
            }
            set {
                this.distanzaTerzoInterasseInMetriField = value;
                this.RaisePropertyChanged("DistanzaTerzoInterasseInMetri");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=11)]
        public string DistanzaQuartoInterasseInMetri {
            get {
                return this.distanzaQuartoInterasseInMetriField;
            }
            set {
                this.distanzaQuartoInterasseInMetriField = value;
                this.RaisePropertyChanged("DistanzaQuartoInterasseInMetri");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=12)]
        public string NumeroPostiTotali {
            get {
                return this.numeroPostiTotaliField;
            }
            set {
                this.numeroPostiTotaliField = value;
                this.RaisePropertyChanged("NumeroPostiTotali");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=13)]
        public string LunghezzaVeicoloInMetri {
            get {
                return this.lunghezzaVeicoloInMetriField;
            }
            set {
                this.lunghezzaVeicoloInMetriField = value;
                this.RaisePropertyChanged("LunghezzaVeicoloInMetri");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=14)]
        public string LarghezzaVeicoloInMetri {
            get {
                return this.larghezzaVeicoloInMetriField;
            }
            set {
                this.larghezzaVeicoloInMetriField = value;
                this.RaisePropertyChanged("LarghezzaVeicoloInMetri");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=15)]
        public string SbalzoPosterioreInMetri {
            get {
                return this.sbalzoPosterioreInMetriField;
            }
            set {
                this.sbalzoPosterioreInMetriField = value;
                this.RaisePropertyChanged("SbalzoPosterioreInMetri");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=16)]
        public string MassaComplessivaInKG {
            get {
                return this.massaComplessivaInKGField;
            }
            set {
                this.massaComplessivaInKGField = value;
                this.RaisePropertyChanged("MassaComplessivaInKG");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=17)]
        public string EmissioneTecnologiaInnovativa {
            get {
                return this.emissioneTecnologiaInnovativaField;
            }
            set {
                this.emissioneTecnologiaInnovativaField = value;
                this.RaisePropertyChanged("EmissioneTecnologiaInnovativa");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=18)]
        public string MassaRimorchiabileInKG {
            get {
                return this.massaRimorchiabileInKGField;
            }
            set {
                this.massaRimorchiabileInKGField = value;
                this.RaisePropertyChanged("MassaRimorchiabileInKG");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=19)]
        public string FlagAnnullamentoMassaRimorchiabile {
            get {
                return this.flagAnnullamentoMassaRimorchiabileField;
            }
            set {
                this.flagAnnullamentoMassaRimorchiabileField = value;
                this.RaisePropertyChanged("FlagAnnullamentoMassaRimorchiabile");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=20)]
        public string RapportoTrasmissione {
            get {
                return this.rapportoTrasmissioneField;
            }
            set {
                this.rapportoTrasmissioneField = value;
                this.RaisePropertyChanged("RapportoTrasmissione");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=21)]
        public string DescrizioneSiglaMotore {
            get {
                return this.descrizioneSiglaMotoreField;
            }
            set {
                this.descrizioneSiglaMotoreField = value;
                this.RaisePropertyChanged("DescrizioneSiglaMotore");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=22)]
        public string Decibel {
            get {
                return this.decibelField;
            }
            set {
                this.decibelField = value;
                this.RaisePropertyChanged("Decibel");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=23)]
        public string NumeroGiriMotore {
            get {
                return this.numeroGiriMotoreField;
            }
            set {
                this.numeroGiriMotoreField = value;
                this.RaisePropertyChanged("NumeroGiriMotore");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=24)]
        public string NOX {
            get {
                return this.nOXField;
            }
            set {
                this.nOXField = value;
                this.RaisePropertyChanged("NOX");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=25)]
        public string Particolato {
            get {
                return this.particolatoField;
            }
            set {
                this.particolatoField = value;
                this.RaisePropertyChanged("Particolato");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=26)]
        public string CoefficienteAssorbimentoCorretto {
            get {
                return this.coefficienteAssorbimentoCorrettoField;
            }
            set {
                this.coefficienteAssorbimentoCorrettoField = value;
                this.RaisePropertyChanged("CoefficienteAssorbimentoCorretto");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=27)]
        public string CO2 {
            get {
                return this.cO2Field;
            }
            set {
                this.cO2Field = value;
                this.RaisePropertyChanged("CO2");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=28)]
        public string RapportoPotenzaTara {
            get {
                return this.rapportoPotenzaTaraField;
            }
            set {
                this.rapportoPotenzaTaraField = value;
                this.RaisePropertyChanged("RapportoPotenzaTara");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=29)]
        public string PortataUtile {
            get {
                return this.portataUtileField;
            }
            set {
                this.portataUtileField = value;
                this.RaisePropertyChanged("PortataUtile");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=30)]
        public string DescrizioneCarrozzeria {
            get {
                return this.descrizioneCarrozzeriaField;
            }
            set {
                this.descrizioneCarrozzeriaField = value;
                this.RaisePropertyChanged("DescrizioneCarrozzeria");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=31)]
        public string CodiceCarrozzeria {
            get {
                return this.codiceCarrozzeriaField;
            }
            set {
                this.codiceCarrozzeriaField = value;
                this.RaisePropertyChanged("CodiceCarrozzeria");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=32)]
        public string CategoriaInternazionale {
            get {
                return this.categoriaInternazionaleField;
            }
            set {
                this.categoriaInternazionaleField = value;
                this.RaisePropertyChanged("CategoriaInternazionale");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=33)]
        public string CarreggiataInMetri {
            get {
                return this.carreggiataInMetriField;
            }
            set {
                this.carreggiataInMetriField = value;
                this.RaisePropertyChanged("CarreggiataInMetri");
            }
        }
        
        /// <remarks/>
        [System.Xml.Serialization.XmlElementAttribute(Order=34)]
        public string DenominazioneCommercialeVeicolo {
            get {
                return this.denominazioneCommercialeVeicoloField;
            }
            set {
                this.denominazioneCommercialeVeicoloField = value;
                this.RaisePropertyChanged("DenominazioneCommercialeVeicolo");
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
