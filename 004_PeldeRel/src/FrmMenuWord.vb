Imports System.Threading
Imports System.IO

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmMenuWord
    Inherits System.Windows.Forms.Form

    'Dichiarazione richiesta da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CmdIncolla As System.Windows.Forms.Button
    Friend WithEvents cmdChiudiAnteprima As System.Windows.Forms.Button
    Friend WithEvents cmdCertificati As System.Windows.Forms.Button
    Friend WithEvents PanelSiopePLUS As System.Windows.Forms.Panel
    Friend WithEvents WebBrowserSiopePLUS As System.Windows.Forms.WebBrowser
    Friend WithEvents btnSfoglia As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSolaLettura As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents pnlScansioneGartevexScan As System.Windows.Forms.Panel
    Friend WithEvents ListFileDoc As System.Windows.Forms.ListView
    Friend WithEvents Descrizione As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnUploadScansioni As System.Windows.Forms.Button
    Friend WithEvents btnCaricaScansioni As System.Windows.Forms.Button
    Friend WithEvents lbTitoloScansioni As System.Windows.Forms.Label
    Friend WithEvents Icona As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSfogliaCartellaScansioni As System.Windows.Forms.Button
    Friend WithEvents btnUploadScansioniMultiple As System.Windows.Forms.Button
    Friend WithEvents txtCartellaScansioni As System.Windows.Forms.TextBox
    Friend WithEvents btnCercaCodiceBarre As System.Windows.Forms.Button

    Friend WithEvents MenuCopia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuIncolla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PnlInserimentoCampi As System.Windows.Forms.Panel
    Friend WithEvents CmdAggiungiCampo As System.Windows.Forms.Button
    Friend WithEvents CmbElencoCampi As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ckAutenticaPdf As CheckBox
    Friend WithEvents PnlAltriFile As System.Windows.Forms.Panel
    Friend WithEvents LstAltriFile As System.Windows.Forms.ListView
    Friend WithEvents NomeFile As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbAlert As System.Windows.Forms.Label
    Friend WithEvents CmdApriPropBozza As System.Windows.Forms.Button
    Friend WithEvents btnRicaricaFile As System.Windows.Forms.Button
    ''' <summary>
    ''' Declared with the full type name because Imports System.Threading would make a bare Timer
    ''' ambiguous with System.Threading.Timer. Inside this class the name Timer now means this
    ''' field, so any other timer type must be written out in full.
    ''' </summary>
    Friend WithEvents Timer As System.Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuElimina As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label

    'VARIABILI DI SESSIONE
    Public IDFormWord As Integer

    ''' <summary>
    ''' This is separate from TipoOfficeForm, which is text. Setting one never updates the other, so
    ''' both must be assigned when the document type changes.
    ''' </summary>
    Public TipoOffice As Integer
    Public MettiProgressivo As Boolean
    Public ImgMultipagina As Boolean
    Public VediPropScansione As Boolean
    Public AlimentazioneAutomatica As Boolean
    ''' <summary>
    ''' This is kept as text, not as a number. Numeric use needs a conversion, and an empty or
    ''' non-numeric value makes that conversion fail.
    ''' </summary>
    Public RisoluzioneDPI As String  'Impostato a 200 oppure 300 
    ''' <summary>
    ''' A Boolean starts as False, so the usual True value only holds once a caller assigns it
    ''' explicitly. Until then the form behaves as in the scanning-setup case.
    ''' </summary>
    Public ChiudiFormDopoScansione As Boolean  'Impostato normalmente a TRUE, se PREDISPOSIZIONE SCANSIONE = TRUE, allora lasciare aperta la maschera.

    Public FrasePerScannerProtocollatore As String
    Public StringaDatiProtocollo As String
    Public TipoOfficeForm As String  'Indica se apriremo il testo con DOCX o XLSX

    'USER-PASS PER CHIAMATE WEB SERVICE 

    Private PathProceduraTempLavoro As String
    Private PathProceduraTempLettura As String
    ''' <summary>
    ''' This field is not WithEvents, so Handles clauses cannot bind to its events; any handler must
    ''' be attached with AddHandler. It stays Nothing until an instance is assigned.
    ''' </summary>
    Private ClsOffice As TalveTo.ClsGartevexOffice 'METODO MODAL OFFICE NUOVO
    Private DocumentoArchiviato As Boolean
    Private EstensioneDocPartenza As String
    Private SmartCard_CodicePin As String  'Usato per la firma con FirmaFactory di BRT
    Private SmartCard_Nominativo As String 'Usato per la firma con FirmaFactory di BRT
    Private FirmaMassiva As Boolean  'Determina se stiamo lavorando con firma massiva
    ''' <summary>
    ''' This flag is read when the document-change event fires, so code that sets it must clear it
    ''' on every exit path, including error paths. Otherwise later document changes are judged by a
    ''' stale value.
    ''' </summary>
    Private SonoInApriGestioneFile As Boolean   'Variabile che serve per capire se eseguire l'evento ON DOCUMENT CHANGE
    Private FileApertoSolaLettura As Boolean
    Private PathFileAperto As String
    ''' <summary>
    ''' This starts False for every new form instance, so the step it guards runs at most once per
    ''' instance unless the flag is cleared again.
    ''' </summary>
    Private SalvataggioDataDocGiàEffettuato As Boolean

    'Usate per la FIRMA DIGITALE
    Private NonPortareFileSulWeb As Boolean
    Private StatoInCorso_FirmaDigitale As Boolean

    'Gestione modello Word
    Private NumCampi As Long
    Private NomeSegnalibro As String
    Private NoAttivaWord As Boolean

    Private MouseCliccato  As Boolean

    'Variabile usata per ottimizzazione ridimensionamento
    Public StoRidimensionando As Boolean
    Private Formload As Boolean

    'Gestione campi speciali nella lista disponibile
    Private VectCampiSpeciali(,) As String

    'Date iniziale e finale pubblicazione atto - Per documenti di tipo Liquidazione
    'ADATTAMENTO PROGETTO LIQUIDAZIONE

    'Variabile per evitare il doppio evento OnDocumentChange nella modelistica con pagine attivante

    'Variabile che mi dice se sto creando PDF massivi (senza visualizzarli)

    'Gestione nuovo salvataggio: tenere in memoria la Width e la Height dei vari oggetti grafici presenti nel Frame
    'Utilizzo vettore
    'FRAME-WIDTH(0) = Colonna (Grafico o Tabella)...FRAME-WIDTH(1) = Testo

    'Pagina e Testo attivo per la stampa
    Private PaginaAtto_Sesamo As String
    Private NomeTestoAtto_Sesamo As String

    'Permette di impedire la stampante predefinita in avvio del WF
    Private StampantePredefinitaAvvio As String

    'Permette di gestire interruzioni manuali della stampa

    'Permette di capire quale pagina è attiva e selezionata (anteprima word)
    Private PaginaAttoAttiva_Sesamo As Integer

    'Permette di gestire le funzioni di salvataggio e stampa per pagine
    Private PaginaFINECORPO_Sesamo As Integer

    'Variabili per la NUOVA GESTIONE DI INCOLLA
    Private PathFileIncollato As String  'Memorizza il path del file incollato (mi dice se è stata incollata una pagina)

    'ARCHIVIAZIONE DATI DI ATTI VERSIONE 1
    Private UltimoTestoOmissis As String

    'Determina se proporre il firmatario associato alla Smart Card
    Private ProponiFirmatarioSmartCard As Boolean

    'Gestire l'ID processo Excel aperto (ClsOfficeExcel)
    Private IDProcessoExcel As Long

End Class
