' Holds the data contracts and call-completion arguments for a SOAP web service client built on
' XmlSerializer and System.Web.Services. Authentication travels as a SOAP header carrying
' credentials. Protocollo is the root record: it nests an array of ProtoMittDest entries, each
' wrapping a MittDest that may embed one MittDestSede, plus an array of DocFile entries, so one
' instance serializes to a single nested XML tree. Each *CompletedEventArgs class takes a results
' array through its Friend constructor and exposes its first element, cast to one type, through
' Result, after rethrowing any recorded error or cancellation. Properties and constructors store
' and return values as given, with no checks or copies.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceEgisto
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.protocollo.example"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.protocollo.example", IsNullable:=false)>  _
    Partial Public Class Authentication
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' Backing store for Password. Because the class derives from SoapHeader, XmlSerializer
        ''' writes it as a child element of the Authentication header element, and a Nothing value
        ''' produces no element at all rather than an empty one.
        ''' </summary>
        Private passwordField As String
        
        ''' <summary>
        ''' Backing store for UserName, serialized the same way as the password. An empty string
        ''' still yields an element while Nothing omits it, so the receiver may see these two cases
        ''' differently.
        ''' </summary>
        Private userNameField As String
        
        ''' <summary>
        ''' Catches XML attributes on the header element that map to no member. XmlAnyAttribute
        ''' makes XmlSerializer gather them here when reading and write them back on output, so
        ''' unknown attributes survive a read-then-send round trip.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        '''<remarks/>
        Public Property Password() As String
            Get
                ' Returns the stored string unchanged, with no trimming or encoding, so leading or
                ' trailing spaces reach the service as part of the password.
                Return Me.passwordField
            End Get
            Set
                ' Accepts any value, including Nothing or an empty string. Nothing here rejects a
                ' missing credential before the header is sent.
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                ' Stored verbatim like Password. Setting one without the other still produces a
                ' header, only with one child element absent.
                Me.userNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                ' Hands back the live array reference, so changing its elements changes what the
                ' next serialization writes without calling the setter.
                Return Me.anyAttrField
            End Get
            Set
                ' Replaces the whole collection. Assigning Nothing drops every extra attribute
                ' from later output.
                Me.anyAttrField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.protocollo.example")>  _
    Partial Public Class DocFile
        
        ''' <summary>
        ''' Backing store for Descrizione, a free-text string serialized as its own element and
        ''' omitted when Nothing.
        ''' </summary>
        Private descrizioneField As String
        
        ''' <summary>
        ''' Backing store for NomeFile. It is plain text with no path or extension check, so
        ''' whatever the caller sets, including directory separators, is sent unchanged.
        ''' </summary>
        Private nomeFileField As String
        
        ''' <summary>
        ''' Backing store for TipoTesto, kept as an unconstrained string. This class defines no
        ''' allowed values for it, so sender and receiver must agree on them.
        ''' </summary>
        Private tipoTestoField As String
        
        ''' <summary>
        ''' Backing store for FileAncoraSuWeb. As a value type it starts as False, and the field
        ''' alone cannot tell an unset flag from one explicitly set to False.
        ''' </summary>
        Private fileAncoraSuWebField As Boolean
        
        ''' <summary>
        ''' Raw file content. The base64Binary data type on the property makes XmlSerializer encode
        ''' it as Base64 text, which takes 4 characters per 3 bytes, so a 1,000,000-byte file
        ''' becomes 1,333,336 characters in the message.
        ''' </summary>
        Private fileInByteField() As Byte
        
        '''<remarks/>
        Public Property Descrizione() As String
            Get
                Return Me.descrizioneField
            End Get
            Set
                Me.descrizioneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NomeFile() As String
            Get
                Return Me.nomeFileField
            End Get
            Set
                Me.nomeFileField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoTesto() As String
            Get
                Return Me.tipoTestoField
            End Get
            Set
                Me.tipoTestoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FileAncoraSuWeb() As Boolean
            Get
                Return Me.fileAncoraSuWebField
            End Get
            Set
                Me.fileAncoraSuWebField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property FileInByte() As Byte()
            Get
                ' Returns the same array instance it stores, not a copy, so editing its bytes
                ' alters the content that will be serialized.
                Return Me.fileInByteField
            End Get
            Set
                ' Keeps the caller's array by reference, so reusing that buffer for another file
                ' after assignment changes this entry too. Nothing omits the element.
                Me.fileInByteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.protocollo.example")>  _
    Partial Public Class MittDestSede
        
        ''' <summary>
        ''' Backing store for Descrizione. Like every member of this class, it is an optional string
        ''' that is left out of the XML when Nothing.
        ''' </summary>
        Private descrizioneField As String
        
        Private indirizzoField As String
        
        ''' <summary>
        ''' Postal code kept as a string so leading zeros survive: 00184 stays five characters,
        ''' whereas a numeric type would serialize it as 184.
        ''' </summary>
        Private cAPField As String
        
        ''' <summary>
        ''' Backing store for the accented Città member. Its element name contains a non-ASCII
        ''' letter, which XML permits, but both ends must match that exact spelling and the message
        ''' encoding must carry it intact.
        ''' </summary>
        Private cittàField As String
        
        Private provinciaField As String
        
        ''' <summary>
        ''' E-mail address as free text. No format check is made, so a malformed address is
        ''' forwarded as is.
        ''' </summary>
        Private eMailField As String
        
        Private noteField As String
        
        ''' <summary>
        ''' Telephone, fax and mobile numbers are strings, which keeps leading zeros and symbols
        ''' such as a leading plus sign that a numeric type would lose.
        ''' </summary>
        Private numeroTelefonicoField As String
        
        Private numeroFaxField As String
        
        Private numeroCellulareField As String
        
        '''<remarks/>
        Public Property Descrizione() As String
            Get
                Return Me.descrizioneField
            End Get
            Set
                ' Setters here and in the other members store the value directly, with no
                ' normalization or validation.
                Me.descrizioneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Indirizzo() As String
            Get
                Return Me.indirizzoField
            End Get
            Set
                Me.indirizzoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CAP() As String
            Get
                Return Me.cAPField
            End Get
            Set
                Me.cAPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Città() As String
            Get
                Return Me.cittàField
            End Get
            Set
                Me.cittàField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EMail() As String
            Get
                Return Me.eMailField
            End Get
            Set
                Me.eMailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumeroTelefonico() As String
            Get
                Return Me.numeroTelefonicoField
            End Get
            Set
                Me.numeroTelefonicoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumeroFax() As String
            Get
                Return Me.numeroFaxField
            End Get
            Set
                Me.numeroFaxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumeroCellulare() As String
            Get
                Return Me.numeroCellulareField
            End Get
            Set
                Me.numeroCellulareField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.protocollo.example")>  _
    Partial Public Class MittDest
        
        ''' <summary>
        ''' Numeric identifier. As a Long it defaults to 0, and this class cannot tell an unset id
        ''' from an explicit 0, so any meaning given to 0 is settled with the service.
        ''' </summary>
        Private iDMittDestProceduraField As Long
        
        ''' <summary>
        ''' Backing store for RagSociale, an optional string omitted when Nothing.
        ''' </summary>
        Private ragSocialeField As String
        
        Private indirizzoField As String
        
        ''' <summary>
        ''' Postal code as text so leading zeros are kept, matching MittDestSede.CAP.
        ''' </summary>
        Private cAPField As String
        
        Private cittàField As String
        
        Private provinciaField As String
        
        ''' <summary>
        ''' Tax code stored as a string so its letters and leading zeros pass through unchanged. No
        ''' length or checksum test is done here.
        ''' </summary>
        Private codFiscaleField As String
        
        ''' <summary>
        ''' Kept as a string for the same reason: a value such as 01234567890 would become
        ''' 1234567890 if it were numeric.
        ''' </summary>
        Private partitaIVAField As String
        
        Private noteField As String
        
        Private titoloField As String
        
        Private numeroTelefonicoField As String
        
        Private numeroFaxField As String
        
        ''' <summary>
        ''' Country as free text, with no code list enforced.
        ''' </summary>
        Private nazioneField As String
        
        Private sitoInternetField As String
        
        Private eMailField As String
        
        ''' <summary>
        ''' Integer whose allowed values this class does not define. An unset field stays 0, so 0
        ''' must be meaningful or rejected by the other side.
        ''' </summary>
        Private tipoEMailField As Integer
        
        ''' <summary>
        ''' Optional nested MittDestSede. When Nothing, no child element is written; when set, its
        ''' whole subtree is serialized inside this MittDest element.
        ''' </summary>
        Private mittDestSedeField As MittDestSede
        
        '''<remarks/>
        Public Property IDMittDestProcedura() As Long
            Get
                Return Me.iDMittDestProceduraField
            End Get
            Set
                Me.iDMittDestProceduraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RagSociale() As String
            Get
                Return Me.ragSocialeField
            End Get
            Set
                Me.ragSocialeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Indirizzo() As String
            Get
                Return Me.indirizzoField
            End Get
            Set
                Me.indirizzoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CAP() As String
            Get
                Return Me.cAPField
            End Get
            Set
                Me.cAPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Città() As String
            Get
                Return Me.cittàField
            End Get
            Set
                Me.cittàField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Provincia() As String
            Get
                Return Me.provinciaField
            End Get
            Set
                Me.provinciaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CodFiscale() As String
            Get
                Return Me.codFiscaleField
            End Get
            Set
                Me.codFiscaleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PartitaIVA() As String
            Get
                Return Me.partitaIVAField
            End Get
            Set
                Me.partitaIVAField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Note() As String
            Get
                Return Me.noteField
            End Get
            Set
                Me.noteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Titolo() As String
            Get
                Return Me.titoloField
            End Get
            Set
                Me.titoloField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumeroTelefonico() As String
            Get
                Return Me.numeroTelefonicoField
            End Get
            Set
                Me.numeroTelefonicoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumeroFax() As String
            Get
                Return Me.numeroFaxField
            End Get
            Set
                Me.numeroFaxField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Nazione() As String
            Get
                Return Me.nazioneField
            End Get
            Set
                Me.nazioneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SitoInternet() As String
            Get
                Return Me.sitoInternetField
            End Get
            Set
                Me.sitoInternetField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EMail() As String
            Get
                Return Me.eMailField
            End Get
            Set
                Me.eMailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoEMail() As Integer
            Get
                Return Me.tipoEMailField
            End Get
            Set
                Me.tipoEMailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MittDestSede() As MittDestSede
            Get
                ' Returns the same MittDestSede object held here, so edits through the returned
                ' reference change this record.
                Return Me.mittDestSedeField
            End Get
            Set
                ' Assigns by reference, so sharing one MittDestSede between several MittDest
                ' records makes an edit to it appear in all of them.
                Me.mittDestSedeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.protocollo.example")>  _
    Partial Public Class ProtoMittDest
        
        ''' <summary>
        ''' The wrapped MittDest. ProtoMittDest adds two numeric members around it, and a Nothing
        ''' value leaves the entry with only those numbers.
        ''' </summary>
        Private mittDestField As MittDest
        
        ''' <summary>
        ''' Long identifier that defaults to 0. No named values are defined for it in this class.
        ''' </summary>
        Private iDTipoPostaField As Long
        
        ''' <summary>
        ''' Integer code with no values defined in this class, so unset entries carry 0.
        ''' </summary>
        Private tipoCCField As Integer
        
        '''<remarks/>
        Public Property MittDest() As MittDest
            Get
                ' Gives back the stored object itself, not a copy.
                Return Me.mittDestField
            End Get
            Set
                Me.mittDestField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDTipoPosta() As Long
            Get
                Return Me.iDTipoPostaField
            End Get
            Set
                Me.iDTipoPostaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoCC() As Integer
            Get
                Return Me.tipoCCField
            End Get
            Set
                Me.tipoCCField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.protocollo.example")>  _
    Partial Public Class Protocollo
        
        ''' <summary>
        ''' Backing store for Tipo, an unconstrained string whose accepted values are not listed in
        ''' this class.
        ''' </summary>
        Private tipoField As String
        
        ''' <summary>
        ''' Boolean flag. Like every Boolean here it defaults to False, and XmlSerializer writes it
        ''' as the text true or false.
        ''' </summary>
        Private rispostaField As Boolean
        
        Private oggettoField As String
        
        ''' <summary>
        ''' This and the two Long identifiers after it default to 0, which cannot be told apart from
        ''' an explicit 0 at this level.
        ''' </summary>
        Private iDCategoriaField As Long
        
        Private iDClasseField As Long
        
        Private iDFascicoloField As Long
        
        Private riferimentiField As String
        
        Private operatoreField As String
        
        ''' <summary>
        ''' Date kept as a string: no DateTime parsing or formatting happens here, so the text is
        ''' sent exactly as set and its format must match what the service expects. The other date
        ''' members below follow the same rule.
        ''' </summary>
        Private dataRifField As String
        
        Private numRifField As String
        
        Private iDTipoField As Long
        
        Private annullatoField As Boolean
        
        ''' <summary>
        ''' Year as Integer paired with the Long number that follows. Both default to 0, so an
        ''' instance where neither is set carries 0 and 0.
        ''' </summary>
        Private annoPadreField As Integer
        
        Private numPadreField As Long
        
        Private dataSpedizioneField As String
        
        Private dataDocumentoField As String
        
        Private numDocumentoField As String
        
        Private dataArrivoField As String
        
        ''' <summary>
        ''' Time kept as text like the date strings, so no clock format is enforced and combining it
        ''' with DataArrivo is left to the reader.
        ''' </summary>
        Private oraArrivoField As String
        
        Private riservatoField As Boolean
        
        ''' <summary>
        ''' Amount as Double, which is binary floating point, so a value like 0.1 is stored
        ''' approximately. XmlSerializer writes it in invariant culture, with a dot as the decimal
        ''' separator, whatever the thread's locale.
        ''' </summary>
        Private importoPostaField As Double
        
        Private docInformaticoField As Boolean
        
        Private comunicazDataField As String
        
        Private comunicazNumField As String
        
        ''' <summary>
        ''' Second Double amount, with the same approximation and invariant formatting as
        ''' ImportoPosta.
        ''' </summary>
        Private comunicazImportoField As Double
        
        ''' <summary>
        ''' Integer code with no values defined in this class, so 0 is both the default and a value
        ''' that will be sent.
        ''' </summary>
        Private comunicazTipoProceduraField As Integer
        
        ''' <summary>
        ''' The remaining members of this group are plain strings, written only when not Nothing.
        ''' </summary>
        Private comunicazTipoFunzioneField As String
        
        Private comunicazTipoDocumentoField As String
        
        Private comunicazNumOrdinativoField As String
        
        ''' <summary>
        ''' Array of entries. XmlSerializer writes it as a ListaMittDest element holding one
        ''' ProtoMittDest element per item. An empty array yields an empty wrapper, while Nothing
        ''' omits the wrapper entirely.
        ''' </summary>
        Private listaMittDestField() As ProtoMittDest
        
        ''' <summary>
        ''' Array of DocFile items, serialized the same way with one DocFile element per entry. Each
        ''' item's bytes are Base64-encoded inside it, so message size grows with the total
        ''' attachment bytes.
        ''' </summary>
        Private listaDocFileField() As DocFile
        
        '''<remarks/>
        Public Property Tipo() As String
            Get
                Return Me.tipoField
            End Get
            Set
                Me.tipoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Risposta() As Boolean
            Get
                Return Me.rispostaField
            End Get
            Set
                Me.rispostaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Oggetto() As String
            Get
                Return Me.oggettoField
            End Get
            Set
                Me.oggettoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDCategoria() As Long
            Get
                Return Me.iDCategoriaField
            End Get
            Set
                Me.iDCategoriaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDClasse() As Long
            Get
                Return Me.iDClasseField
            End Get
            Set
                Me.iDClasseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDFascicolo() As Long
            Get
                Return Me.iDFascicoloField
            End Get
            Set
                Me.iDFascicoloField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Riferimenti() As String
            Get
                Return Me.riferimentiField
            End Get
            Set
                Me.riferimentiField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Operatore() As String
            Get
                Return Me.operatoreField
            End Get
            Set
                Me.operatoreField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DataRif() As String
            Get
                Return Me.dataRifField
            End Get
            Set
                Me.dataRifField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumRif() As String
            Get
                Return Me.numRifField
            End Get
            Set
                Me.numRifField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IDTipo() As Long
            Get
                Return Me.iDTipoField
            End Get
            Set
                Me.iDTipoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Annullato() As Boolean
            Get
                Return Me.annullatoField
            End Get
            Set
                Me.annullatoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AnnoPadre() As Integer
            Get
                Return Me.annoPadreField
            End Get
            Set
                Me.annoPadreField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumPadre() As Long
            Get
                Return Me.numPadreField
            End Get
            Set
                Me.numPadreField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DataSpedizione() As String
            Get
                Return Me.dataSpedizioneField
            End Get
            Set
                Me.dataSpedizioneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DataDocumento() As String
            Get
                Return Me.dataDocumentoField
            End Get
            Set
                Me.dataDocumentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumDocumento() As String
            Get
                Return Me.numDocumentoField
            End Get
            Set
                Me.numDocumentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DataArrivo() As String
            Get
                Return Me.dataArrivoField
            End Get
            Set
                Me.dataArrivoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OraArrivo() As String
            Get
                Return Me.oraArrivoField
            End Get
            Set
                Me.oraArrivoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Riservato() As Boolean
            Get
                Return Me.riservatoField
            End Get
            Set
                Me.riservatoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImportoPosta() As Double
            Get
                Return Me.importoPostaField
            End Get
            Set
                Me.importoPostaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DocInformatico() As Boolean
            Get
                Return Me.docInformaticoField
            End Get
            Set
                Me.docInformaticoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ComunicazData() As String
            Get
                Return Me.comunicazDataField
            End Get
            Set
                Me.comunicazDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ComunicazNum() As String
            Get
                Return Me.comunicazNumField
            End Get
            Set
                Me.comunicazNumField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ComunicazImporto() As Double
            Get
                Return Me.comunicazImportoField
            End Get
            Set
                Me.comunicazImportoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ComunicazTipoProcedura() As Integer
            Get
                Return Me.comunicazTipoProceduraField
            End Get
            Set
                Me.comunicazTipoProceduraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ComunicazTipoFunzione() As String
            Get
                Return Me.comunicazTipoFunzioneField
            End Get
            Set
                Me.comunicazTipoFunzioneField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ComunicazTipoDocumento() As String
            Get
                Return Me.comunicazTipoDocumentoField
            End Get
            Set
                Me.comunicazTipoDocumentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ComunicazNumOrdinativo() As String
            Get
                Return Me.comunicazNumOrdinativoField
            End Get
            Set
                Me.comunicazNumOrdinativoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ListaMittDest() As ProtoMittDest()
            Get
                ' Returns the live array. Adding entries means assigning a new array, because .NET
                ' arrays have a fixed length.
                Return Me.listaMittDestField
            End Get
            Set
                ' Stores the caller's array reference, so later changes to its elements show up in
                ' the next serialization.
                Me.listaMittDestField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ListaDocFile() As DocFile()
            Get
                ' Returns the live array, with the same sharing behaviour as ListaMittDest.
                Return Me.listaDocFileField
            End Get
            Set
                ' Assigning Nothing removes all file entries from the output, while an empty array
                ' still writes an empty wrapper element.
                Me.listaDocFileField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetMittDestListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw outcome of the call. Result reads only index 0, so any further elements are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly can build these arguments. If Error is set,
        ''' Result throws before indexing results, so a Nothing array then causes no
        ''' NullReferenceException.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception, cancelled and userState and exposes them as Error,
            ' Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Throws TargetInvocationException wrapping Error when one is recorded; otherwise
                ' throws InvalidOperationException when Cancelled is True. Only a successful,
                ' uncancelled completion reaches the cast.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to a string array. A Nothing element yields Nothing, an element
                ' of another type raises InvalidCastException, and a Nothing or empty results
                ' array fails on indexing.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DownloadFileSuAmbienteLavoroTempCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array whose first element is expected to hold the downloaded bytes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array as received. Exception and cancellation details go to the base class
        ''' instead.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Error is checked before cancellation, so a call that both failed and was
                ' cancelled surfaces as TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Returns the byte array held at index 0 itself, not a copy, so editing it changes
                ' what every other reader of these arguments sees.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DownloadFileSuAmbienteLetturaTempCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the reference without copying, so the arguments reflect any later change to
            ' the array's elements.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' Result can be read repeatedly. Each read repeats the error check and the cast,
                ' with no caching.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element returns Nothing, so handlers must test for it before taking
                ' Length.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UploadFileSuAmbienteProtettoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, whose first element Result turns into a string.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as received, with no check on its length or on the type of element 0.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' On failure the original exception is reachable as the InnerException of the
                ' thrown TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String uses the Visual Basic conversion rules rather than a
                ' plain cast: a String passes through, Nothing stays Nothing, and a boxed Integer
                ' 42 would come back as the text 42 instead of throwing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetDocFileListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at its first slot.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the error, cancellation flag and caller state to the base class, which owns
            ' them from here on.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Reading Result from a failed or cancelled call throws, so handlers should test
                ' Error and Cancelled first when they want to avoid exceptions.
                Me.RaiseExceptionIfNecessary
                ' Array cast: element 0 must already be a String array, since no
                ' element-by-element conversion is attempted.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class TestaDocFileApertoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' userState is carried through untouched, so a handler can match this completion to
            ' the request that started it.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same error-then-cancel check as the other result properties.
                Me.RaiseExceptionIfNecessary
                ' String conversion under Visual Basic rules, so non-string values are converted
                ' rather than rejected, and Nothing stays Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class InsertNewDocCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class records the three completion details, and this class adds only the
            ' results.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Rethrows a recorded failure wrapped in TargetInvocationException, which keeps
                ' the original stack in InnerException.
                Me.RaiseExceptionIfNecessary
                ' Returns the first element as a String. An empty results array raises
                ' IndexOutOfRangeException here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetScanParamCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, whose first element Result converts to a string.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Exception, cancellation and user state go to the base class, which exposes them as
            ' Error, Cancelled and UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Cancellation is reported as InvalidOperationException, but only when no error
                ' was recorded.
                Me.RaiseExceptionIfNecessary
                ' Conversion by Visual Basic rules: a boxed Boolean True would read as the text
                ' True.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetFrasePDFAutomatizzatoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores nothing besides what the base class keeps and the results reference.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards the cast, so a failed call never reports a stale or partial value.
                Me.RaiseExceptionIfNecessary
                ' Yields Nothing when element 0 is Nothing, so callers must treat a missing string
                ' separately from an empty one.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetElencoFascDigitaliCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at its first slot.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The constructor does no checking; any result shape is accepted until Result is read.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Errors recorded at completion surface here, not in the constructor.
                Me.RaiseExceptionIfNecessary
                ' Direct array cast, so element 0 of type Object() holding strings would still
                ' raise InvalidCastException.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class EliminaFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Hands the completion state to the base class unchanged.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error check first, cancellation second, then the value.
                Me.RaiseExceptionIfNecessary
                ' String conversion under Visual Basic rules; Nothing passes through as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetDettagliFileApertoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, whose first element Result casts to a string array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Base class keeps the completion details, while this class keeps only the results
            ' reference.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Throws for failed or cancelled calls before the array is touched.
                Me.RaiseExceptionIfNecessary
                ' Returns the stored string array itself, so changing its items affects anyone
                ' else reading Result.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SetDettagliFileApertoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The three completion details go to the base class without change.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same guard as the other Result properties: a recorded error wins over
                ' cancellation.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 by Visual Basic rules, returning Nothing when it is Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class OrdinaFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at its first element.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores the completion details in the base class, and the results reference here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Prevents reading a value from a call that did not finish successfully.
                Me.RaiseExceptionIfNecessary
                ' Non-string values at index 0 are converted to text rather than raising
                ' InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetOlimpoDocumentiParamCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Completion details are passed to the base class as received.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failure recorded at completion is thrown here, wrapped in
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' String conversion of element 0, with Nothing kept as Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetFigliFascDigitaliCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, whose first element Result casts to a string array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores error, cancellation and state in the base class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Checks Error, then Cancelled, before any indexing.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be a String array or Nothing; anything else raises
                ' InvalidCastException.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetDocCollegatiFascDigitaliCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Completion state goes to the base class unchanged.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' Throws for a failed or cancelled call instead of returning a value.
                Me.RaiseExceptionIfNecessary
                ' Returns the array instance itself, not a copy; Nothing when element 0 is
                ' Nothing.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class NuovaEMailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Hands exception, cancellation flag and user state to the base class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same error-then-cancellation guard as every Result property here.
                Me.RaiseExceptionIfNecessary
                ' Visual Basic string conversion, so a boxed number would come back as its text.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ProtocollaSuEgistoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at its first slot.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes completion details to the base class, which exposes them as Error, Cancelled
            ' and UserState.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A recorded error is rethrown as TargetInvocationException with the original as
                ' InnerException.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String, or Nothing when that element is Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ArchiviaFileSuOlimpoPerConservazCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores the completion details in the base class without inspecting them.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Cancellation throws InvalidOperationException only when no error is present.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 under Visual Basic rules; an empty results array fails here
                ' with IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ScriviLottoArchiviazioneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the three completion details as received.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards against reading a value from an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' String conversion, with non-string values converted to text rather than
                ' rejected.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class TestaFunzionamentoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, whose first element Result converts to a string.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Completion state is passed through to the base class unchanged.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Each read rechecks Error and Cancelled, since nothing is cached.
                Me.RaiseExceptionIfNecessary
                ' Nothing at index 0 yields Nothing, and other types are converted to their text
                ' form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ImpostaStatoClientAvviato_INICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at index 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Hands exception, cancellation flag and user state to the base class.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Same error-first, then cancellation, check as the other result properties.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 converted to String under Visual Basic rules.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UploadFileScansioniSuAmbienteProtettoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Outcome array, read only at its first element.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Stores the completion details in the base class, and the results reference here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for failed or cancelled calls before index 0 is read, so the results
                ' array is only used on success.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to a String; a Nothing or empty results array fails on
                ' indexing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
