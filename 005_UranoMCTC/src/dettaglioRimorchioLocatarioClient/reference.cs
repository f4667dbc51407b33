namespace UranoMCTC.dettaglioRimorchioLocatarioClient {
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public class PersonaGiuridicaVeicoloLocatoType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private string denominazionePersonaGiuridicaField;
        
        private string codiceFiscalePartitaIVAField;
        
        private string tipoSocietaField;
        
        private object itemField;
        
        private string indirizzoField;
        
        private string codiceIstatComuneResidenzaField;
        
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
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public class DatiAssicurazioneType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private System.DateTime dataScadenzaAssicurazioneField;
        
        private bool dataScadenzaAssicurazioneFieldSpecified;
        
        private string veicoloAssicuraztoField;
        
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
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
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
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public class DatiTecniciVeicoloLocatoType : object, System.ComponentModel.INotifyPropertyChanged {
        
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
        
        public event System.ComponentModel.PropertyChangedEventHandler PropertyChanged;
        
        protected void RaisePropertyChanged(string propertyName) {
            System.ComponentModel.PropertyChangedEventHandler propertyChanged = this.PropertyChanged;
            if ((propertyChanged != null)) {
                propertyChanged(this, new System.ComponentModel.PropertyChangedEventArgs(propertyName));
            }
        }
    }
    
    [System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
    [System.SerializableAttribute()]
    [System.Diagnostics.DebuggerStepThroughAttribute()]
    [System.ComponentModel.DesignerCategoryAttribute("code")]
    [System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
    public class DatiBaseVeicoloLocatoType : object, System.ComponentModel.INotifyPropertyChanged {
        
        private string targaVeicoloField;
        
        private string tipoVeicoloField;
        
        private string dataPrimaImmatricolazioneField;
        
        private string destinazioneUsoVeicoloField;
        
        private string usoVeicoloField;
        
        private System.DateTime dataEmissioneCertificatoConformitaField;
        
        private bool dataEmissioneCertificatoConformitaFieldSpecified;
        
        private string statoCertificatoConformitaField;
        
        private string costruttoreField;
        
        private string marcaVeicoloField;
        
        private string famigliaAppartenenzaVeicoloField;
        
        private string varianteVeicoloField;
        
        private string versioneVeicoloField;
        
        private string numeroTelaioField;
        
        private System.DateTime dataEmissioneCartaCircolazioneField;
        
        private bool dataEmissioneCartaCircolazioneFieldSpecified;
        
        private string numeroCartaCircolazioneField;
        
        private System.DateTime dataScadenzaLocazioneField;
        
        private bool dataScadenzaLocazioneFieldSpecified;
        
        private string direttivaCEEField;
        
        private string classeEUROField;
        
        private string integrazioneFabbricaETipoField;
        
        private string codiceOmologazioneField;
        
        [System.Xml.Serialization.XmlElementAttribute(Order=0)]
        public string TargaVeicolo {
            get {
                return this.targaVeicoloField;
            }
            set {
                this.targaVeicoloField = value;
                this.RaisePropertyChanged("TargaVeicolo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=1)]
        public string TipoVeicolo {
            get {
                return this.tipoVeicoloField;
            }
            set {
                this.tipoVeicoloField = value;
                this.RaisePropertyChanged("TipoVeicolo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=2)]
        public string DataPrimaImmatricolazione {
            get {
                return this.dataPrimaImmatricolazioneField;
            }
            set {
                this.dataPrimaImmatricolazioneField = value;
                this.RaisePropertyChanged("DataPrimaImmatricolazione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=3)]
        public string DestinazioneUsoVeicolo {
            get {
                return this.destinazioneUsoVeicoloField;
            }
            set {
                this.destinazioneUsoVeicoloField = value;
                this.RaisePropertyChanged("DestinazioneUsoVeicolo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=4)]
        public string UsoVeicolo {
            get {
                return this.usoVeicoloField;
            }
            set {
                this.usoVeicoloField = value;
                this.RaisePropertyChanged("UsoVeicolo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=5)]
        public System.DateTime DataEmissioneCertificatoConformita {
            get {
                return this.dataEmissioneCertificatoConformitaField;
            }
            set {
                this.dataEmissioneCertificatoConformitaField = value;
                this.RaisePropertyChanged("DataEmissioneCertificatoConformita");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DataEmissioneCertificatoConformitaSpecified {
            get {
                return this.dataEmissioneCertificatoConformitaFieldSpecified;
            }
            set {
                this.dataEmissioneCertificatoConformitaFieldSpecified = value;
                this.RaisePropertyChanged("DataEmissioneCertificatoConformitaSpecified");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=6)]
        public string StatoCertificatoConformita {
            get {
                return this.statoCertificatoConformitaField;
            }
            set {
                this.statoCertificatoConformitaField = value;
                this.RaisePropertyChanged("StatoCertificatoConformita");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=7)]
        public string Costruttore {
            get {
                return this.costruttoreField;
            }
            set {
                this.costruttoreField = value;
                this.RaisePropertyChanged("Costruttore");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=8)]
        public string MarcaVeicolo {
            get {
                return this.marcaVeicoloField;
            }
            set {
                this.marcaVeicoloField = value;
                this.RaisePropertyChanged("MarcaVeicolo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=9)]
        public string FamigliaAppartenenzaVeicolo {
            get {
                return this.famigliaAppartenenzaVeicoloField;
            }
            set {
                this.famigliaAppartenenzaVeicoloField = value;
                this.RaisePropertyChanged("FamigliaAppartenenzaVeicolo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=10)]
        public string VarianteVeicolo {
            get {
                return this.varianteVeicoloField;
            }
            set {
                this.varianteVeicoloField = value;
                this.RaisePropertyChanged("VarianteVeicolo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=11)]
        public string VersioneVeicolo {
            get {
                return this.versioneVeicoloField;
            }
            set {
                this.versioneVeicoloField = value;
                this.RaisePropertyChanged("VersioneVeicolo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=12)]
        public string NumeroTelaio {
            get {
                return this.numeroTelaioField;
            }
            set {
                this.numeroTelaioField = value;
                this.RaisePropertyChanged("NumeroTelaio");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=13)]
        public System.DateTime DataEmissioneCartaCircolazione {
            get {
                return this.dataEmissioneCartaCircolazioneField;
            }
            set {
                this.dataEmissioneCartaCircolazioneField = value;
                this.RaisePropertyChanged("DataEmissioneCartaCircolazione");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DataEmissioneCartaCircolazioneSpecified {
            get {
                return this.dataEmissioneCartaCircolazioneFieldSpecified;
            }
            set {
                this.dataEmissioneCartaCircolazioneFieldSpecified = value;
                this.RaisePropertyChanged("DataEmissioneCartaCircolazioneSpecified");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=14)]
        public string NumeroCartaCircolazione {
            get {
                return this.numeroCartaCircolazioneField;
            }
            set {
                this.numeroCartaCircolazioneField = value;
                this.RaisePropertyChanged("NumeroCartaCircolazione");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=15)]
        public System.DateTime DataScadenzaLocazione {
            get {
                return this.dataScadenzaLocazioneField;
            }
            set {
                this.dataScadenzaLocazioneField = value;
                this.RaisePropertyChanged("DataScadenzaLocazione");
            }
        }
        
        [System.Xml.Serialization.XmlIgnoreAttribute()]
        public bool DataScadenzaLocazioneSpecified {
            get {
                return this.dataScadenzaLocazioneFieldSpecified;
            }
            set {
                this.dataScadenzaLocazioneFieldSpecified = value;
                this.RaisePropertyChanged("DataScadenzaLocazioneSpecified");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=16)]
        public string DirettivaCEE {
            get {
                return this.direttivaCEEField;
            }
            set {
                this.direttivaCEEField = value;
                this.RaisePropertyChanged("DirettivaCEE");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=17)]
        public string ClasseEURO {
            get {
                return this.classeEUROField;
            }
            set {
                this.classeEUROField = value;
                this.RaisePropertyChanged("ClasseEURO");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=18)]
        public string IntegrazioneFabbricaETipo {
            get {
                return this.integrazioneFabbricaETipoField;
            }
            set {
                this.integrazioneFabbricaETipoField = value;
                this.RaisePropertyChanged("IntegrazioneFabbricaETipo");
            }
        }
        
        [System.Xml.Serialization.XmlElementAttribute(Order=19)]
        public string CodiceOmologazione {
            get {
                return this.codiceOmologazioneField;
            }
            set {
                this.codiceOmologazioneField = value;
                this.RaisePropertyChanged("CodiceOmologazione");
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
