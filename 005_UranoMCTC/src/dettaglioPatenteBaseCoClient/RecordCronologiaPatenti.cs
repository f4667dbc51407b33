namespace UranoMCTC.dettaglioPatenteBaseCoClient {

  [System.Serializable]
	[System.Diagnostics.DebuggerStepThroughAttribute()]
	[System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0")]
	[System.Xml.Serialization.XmlTypeAttribute(Namespace="http://www.dtt.it/xsd/INFOWS")]
	[System.ComponentModel.DesignerCategoryAttribute("code")]
	public partial class RecordCronologiaPatenti : object, System.ComponentModel.INotifyPropertyChanged {
		
		private PatenteItalianaType numeroPatentePrecedenteField;
		
		private System.DateTime dataEmissioneField;
		
		private bool dataEmissioneFieldSpecified;
		
		private System.DateTime dataScadenzaField;
		
		private bool dataScadenzaFieldSpecified;
		
		private System.DateTime dataRilascioField;
		
		private bool dataRilascioFieldSpecified;
		
		private string cambioAutomaticoField;
		
		private string abilitazionePossedutaField;
		
		private string abilitazioneEdataAbilitazioneField;
		
		private ListaPrescrizioniType listaPrescrizioniPatentePrecedenteField;
		
		private string motivoField;
		
		private RecordAbilitazioniPatentePrecedenteType[] listaAbilitazioniPatentePrecedenteField;
		
		private byte[] pdfAnteprimaPatentePrecedenteField;
		
		private byte[] pdfDettaglioPatentePrecedenteField;
		
		private string trasportoProfessionaleField;

		[System.Xml.Serialization.XmlElementAttribute(Order=0)]
		public PatenteItalianaType numeroPatentePrecedente {
			get {
				return this.numeroPatentePrecedenteField;
			}
			set {
				this.numeroPatentePrecedenteField = value;
				this.RaisePropertyChanged("numeroPatentePrecedente");
			}
		}
		
		[System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=1)]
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
		
		[System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=2)]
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
		
		[System.Xml.Serialization.XmlElementAttribute(DataType="date", Order=3)]
		public System.DateTime dataRilascio {
			get {
				return this.dataRilascioField;
			}
			set {
				this.dataRilascioField = value;
				this.RaisePropertyChanged("dataRilascio");
			}
		}
		
		[System.Xml.Serialization.XmlIgnoreAttribute()]
		public bool dataRilascioSpecified {
			get {
				return this.dataRilascioFieldSpecified;
			}
			set {
				this.dataRilascioFieldSpecified = value;
				this.RaisePropertyChanged("dataRilascioSpecified");
			}
		}
		
		[System.Xml.Serialization.XmlElementAttribute(Order=4)]
		public string cambioAutomatico {
			get {
				return this.cambioAutomaticoField;
			}
			set {
				this.cambioAutomaticoField = value;
				this.RaisePropertyChanged("cambioAutomatico");
			}
		}
		
		[System.Xml.Serialization.XmlElementAttribute(Order=5)]
		public string abilitazionePosseduta {
			get {
				return this.abilitazionePossedutaField;
			}
			set {
				this.abilitazionePossedutaField = value;
				this.RaisePropertyChanged("abilitazionePosseduta");
			}
		}
		
		[System.Xml.Serialization.XmlElementAttribute(Order=6)]
		public string abilitazioneEdataAbilitazione {
			get {
				return this.abilitazioneEdataAbilitazioneField;
			}
			set {
				this.abilitazioneEdataAbilitazioneField = value;
				this.RaisePropertyChanged("abilitazioneEdataAbilitazione");
			}
		}
		
		[System.Xml.Serialization.XmlElementAttribute(IsNullable=true, Order=7)]
		public ListaPrescrizioniType listaPrescrizioniPatentePrecedente {
			get {
				return this.listaPrescrizioniPatentePrecedenteField;
			}
			set {
				this.listaPrescrizioniPatentePrecedenteField = value;
				this.RaisePropertyChanged("listaPrescrizioniPatentePrecedente");
			}
		}
		
		[System.Xml.Serialization.XmlElementAttribute(Order=8)]
		public string motivo {
			get {
				return this.motivoField;
			}
			set {
				this.motivoField = value;
				this.RaisePropertyChanged("motivo");
			}
		}
		
		[System.Xml.Serialization.XmlArrayAttribute(IsNullable=true, Order=9)]
		[System.Xml.Serialization.XmlArrayItemAttribute("abilitazione", IsNullable=false)]
		public RecordAbilitazioniPatentePrecedenteType[] listaAbilitazioniPatentePrecedente {
			get {
				return this.listaAbilitazioniPatentePrecedenteField;
			}
			set {
				this.listaAbilitazioniPatentePrecedenteField = value;
				this.RaisePropertyChanged("listaAbilitazioniPatentePrecedente");
			}
		}
		
		[System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary", Order=10)]
		public byte[] pdfAnteprimaPatentePrecedente {
			get {
				return this.pdfAnteprimaPatentePrecedenteField;
			}
			set {
				this.pdfAnteprimaPatentePrecedenteField = value;
				this.RaisePropertyChanged("pdfAnteprimaPatentePrecedente");
			}
		}
		
		[System.Xml.Serialization.XmlElementAttribute(DataType="base64Binary", Order=11)]
		public byte[] pdfDettaglioPatentePrecedente {
			get {
				return this.pdfDettaglioPatentePrecedenteField;
			}
			set {
				this.pdfDettaglioPatentePrecedenteField = value;
				this.RaisePropertyChanged("pdfDettaglioPatentePrecedente");
			}
		}
		
		[System.Xml.Serialization.XmlElementAttribute(Order=12)]
		public string trasportoProfessionale {
			get {
				return this.trasportoProfessionaleField;
			}
			set {
				this.trasportoProfessionaleField = value;
				this.RaisePropertyChanged("trasportoProfessionale");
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
