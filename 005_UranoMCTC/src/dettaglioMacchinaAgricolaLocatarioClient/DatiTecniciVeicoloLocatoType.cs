namespace UranoMCTC.dettaglioMacchinaAgricolaLocatarioClient
{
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
}
