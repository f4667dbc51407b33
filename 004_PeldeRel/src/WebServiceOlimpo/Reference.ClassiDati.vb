' Defines the data types and asynchronous-completion results exchanged with a SOAP web service
' through XmlSerializer. Authentication derives from SoapHeader, so it travels in the SOAP header
' rather than the body. DocInput, DocFile, MittDest, MittDestSede, ProtoMittDest and Protocollo
' are body types that nest: a Protocollo holds arrays of ProtoMittDest and DocFile, each
' ProtoMittDest holds a MittDest, and a MittDest holds a MittDestSede. Every data class is a
' private field behind a get/set property with no validation, so whatever a caller assigns is
' serialized as is. Each *CompletedEventArgs class wraps the raw result array of one asynchronous
' call, and its Result property throws before returning anything if that call failed or was
' cancelled.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceOlimpo
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.talvoro.it"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.talvoro.it", IsNullable:=false)>  _
    Public Class Authentication
        Inherits System.Web.Services.Protocols.SoapHeader
        
        ''' <summary>
        ''' Held exactly as assigned. The serializer writes it as a child element of the header in
        ''' the declared XML namespace. A Nothing value leaves the element out entirely rather than
        ''' sending an empty one.
        ''' </summary>
        Private passwordField As String
        
        ''' <summary>
        ''' Handled the same way as passwordField, with no trimming or checks. An empty string is
        ''' sent as an empty element, while Nothing omits the element.
        ''' </summary>
        Private userNameField As String
        
        ''' <summary>
        ''' Receives any XML attributes on the header element that match no member of this class,
        ''' because the property below carries XmlAnyAttribute. On output, those attributes are
        ''' written back onto the element, so a header that is read and then sent again keeps them.
        ''' </summary>
        Private anyAttrField() As System.Xml.XmlAttribute
        
        '''<remarks/>
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                ' The setter only stores the value. The header is serialized from whatever it
                ' holds when the call goes out, so it must be filled in before the call that
                ' carries it.
                Me.passwordField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                ' UserName and Password are set independently. Nothing here checks that both are
                ' present, so a half-filled header is sent as it stands.
                Me.userNameField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAnyAttributeAttribute()>  _
        Public Property AnyAttr() As System.Xml.XmlAttribute()
            Get
                ' Returns the stored array itself, not a copy. Changing its elements after reading
                ' it changes what is serialized next.
                Return Me.anyAttrField
            End Get
            Set
                ' A value of Nothing means no extra attributes are written. An empty array has the
                ' same effect.
                Me.anyAttrField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.talvoro.it")>  _
    Public Class DocInput
        
        ''' <summary>
        ''' Sent as a plain string element. No path, length or character check is made here.
        ''' </summary>
        Private nomeFileField As String
        
        ''' <summary>
        ''' The bytes are serialized as base64, where each 3 bytes become 4 characters, rounded up
        ''' to a whole group. A 300-byte file is sent as 400 characters, and a 1,000,000-byte file
        ''' as 1,333,336 characters (333,334 groups of 4).
        ''' </summary>
        Private fileInByteField() As Byte
        
        ''' <summary>
        ''' Stored and sent as plain text. Nothing in this class derives it from FileInByte or keeps
        ''' the two in step, so replacing the bytes after setting SHAFile leaves them mismatched.
        ''' </summary>
        Private sHAFileField As String
        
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
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property FileInByte() As Byte()
            Get
                ' Returns the array reference, so writing into its bytes after assignment changes
                ' what is serialized.
                Return Me.fileInByteField
            End Get
            Set
                ' Nothing omits the element. A zero-length array is written as an element with no
                ' content.
                Me.fileInByteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SHAFile() As String
            Get
                Return Me.sHAFileField
            End Get
            Set
                Me.sHAFileField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.talvoro.it")>  _
    Public Class DocFile
        
        ''' <summary>
        ''' Like every String member of this class, Nothing omits the element. A sparse DocFile
        ''' therefore produces only the elements that were set.
        ''' </summary>
        Private descrizioneField As String
        
        Private nomeFileField As String
        
        ''' <summary>
        ''' Free text. No list of allowed values is enforced here.
        ''' </summary>
        Private tipoTestoField As String
        
        ''' <summary>
        ''' A Boolean with no companion "Specified" member, so it is always serialized and is
        ''' written as false when never set. A receiver cannot tell an unset value from an explicit
        ''' False.
        ''' </summary>
        Private fileAncoraSuWebField As Boolean
        
        ''' <summary>
        ''' Encoded as base64 in the same way as DocInput.FileInByte. A DocFile can still be sent
        ''' with this left as Nothing while its other members describe the file.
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
                ' The setter only stores the value. Nothing ties this flag to whether FileInByte
                ' is filled.
                Me.fileAncoraSuWebField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property FileInByte() As Byte()
            Get
                Return Me.fileInByteField
            End Get
            Set
                Me.fileInByteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.talvoro.it")>  _
    Public Class MittDestSede
        
        ''' <summary>
        ''' Every member of MittDestSede is a String, so an instance with nothing set serializes as
        ''' an empty element.
        ''' </summary>
        Private descrizioneField As String
        
        Private indirizzoField As String
        
        ''' <summary>
        ''' Kept as a string, so leading zeros survive. For example, "00100" goes out unchanged,
        ''' whereas a numeric type would turn it into 100.
        ''' </summary>
        Private cAPField As String
        
        ''' <summary>
        ''' XmlSerializer uses the member name, so the element is written as Città with the accented
        ''' character. The XML name must match exactly on the other side.
        ''' </summary>
        Private cittàField As String
        
        Private provinciaField As String
        
        ''' <summary>
        ''' No format check is made, so any text is accepted and sent.
        ''' </summary>
        Private eMailField As String
        
        Private noteField As String
        
        ''' <summary>
        ''' Phone-type members here are strings, so "+", spaces and dashes are sent as typed.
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
                ' Stores the reference only. No normalization of case or accents is done.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.talvoro.it")>  _
    Public Class MittDest
        
        ''' <summary>
        ''' A Long value type with no "Specified" companion, so it is always serialized. An instance
        ''' that was never set sends 0.
        ''' </summary>
        Private iDMittDestProceduraField As Long
        
        Private ragSocialeField As String
        
        Private indirizzoField As String
        
        Private cAPField As String
        
        Private cittàField As String
        
        Private provinciaField As String
        
        ''' <summary>
        ''' Like the other String members of MittDest, this is sent verbatim. No length or checksum
        ''' check is made here.
        ''' </summary>
        Private codFiscaleField As String
        
        Private partitaIVAField As String
        
        Private noteField As String
        
        Private titoloField As String
        
        Private numeroTelefonicoField As String
        
        Private numeroFaxField As String
        
        ''' <summary>
        ''' Free text, with no code list enforced.
        ''' </summary>
        Private nazioneField As String
        
        Private sitoInternetField As String
        
        Private eMailField As String
        
        ''' <summary>
        ''' Any Integer is accepted and sent, since no enumeration restricts it. For example, -1 is
        ''' written as "-1".
        ''' </summary>
        Private tipoEMailField As Integer
        
        ''' <summary>
        ''' A nested object. Nothing omits the whole MittDestSede element, while an instance whose
        ''' fields are all Nothing writes an empty element.
        ''' </summary>
        Private mittDestSedeField As MittDestSede
        
        '''<remarks/>
        Public Property IDMittDestProcedura() As Long
            Get
                Return Me.iDMittDestProceduraField
            End Get
            Set
                ' Accepts any Long, including negatives and 0. No range check is made here.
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
                Return Me.mittDestSedeField
            End Get
            Set
                ' Stores the reference, not a copy. A single MittDestSede assigned to two MittDest
                ' objects is serialized twice, once under each, and a later change to it shows in
                ' both.
                Me.mittDestSedeField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.4084.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.talvoro.it")>  _
    Public Class ProtoMittDest
        
        ''' <summary>
        ''' Nothing leaves this element out. A ProtoMittDest can then be sent carrying only its two
        ''' numeric members.
        ''' </summary>
        Private mittDestField As MittDest
        
        ''' <summary>
        ''' A value type, so it is always written, and an unset value goes out as 0.
        ''' </summary>
        Private iDTipoPostaField As Long
        
        ''' <summary>
        ''' An Integer with no enumeration behind it, so any value passes through unchanged.
        ''' </summary>
        Private tipoCCField As Integer
        
        '''<remarks/>
        Public Property MittDest() As MittDest
            Get
                Return Me.mittDestField
            End Get
            Set
                ' Stores the reference. The same MittDest can sit in several ProtoMittDest entries
                ' and is written in full under each.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.talvoro.it")>  _
    Public Class Protocollo
        
        ''' <summary>
        ''' Free text sent verbatim. No set of accepted values is checked here.
        ''' </summary>
        Private tipoField As String
        
        ''' <summary>
        ''' A Boolean with no "Specified" companion. Like every Boolean in Protocollo, it is always
        ''' sent, as "true" or "false", with False when untouched.
        ''' </summary>
        Private rispostaField As Boolean
        
        Private oggettoField As String
        
        ''' <summary>
        ''' IDCategoria, IDClasse, IDFascicolo and IDTipo are Longs and are always serialized.
        ''' Leaving one unset sends 0, not an absent element.
        ''' </summary>
        Private iDCategoriaField As Long
        
        Private iDClasseField As Long
        
        Private iDFascicoloField As Long
        
        Private riferimentiField As String
        
        Private operatoreField As String
        
        ''' <summary>
        ''' Dates in this class are strings, not DateTime, so no format is enforced or converted.
        ''' Whatever text is set is sent verbatim, and day, month and year order is up to the
        ''' caller.
        ''' </summary>
        Private dataRifField As String
        
        Private numRifField As String
        
        Private iDTipoField As Long
        
        Private annullatoField As Boolean
        
        ''' <summary>
        ''' AnnoPadre is an Integer and NumPadre is a Long. Both are always written, so a Protocollo
        ''' with no parent still sends 0 for each.
        ''' </summary>
        Private annoPadreField As Integer
        
        Private numPadreField As Long
        
        Private dataSpedizioneField As String
        
        Private dataDocumentoField As String
        
        Private numDocumentoField As String
        
        Private dataArrivoField As String
        
        ''' <summary>
        ''' A time kept as a string, so it gets the same verbatim handling as the date members.
        ''' </summary>
        Private oraArrivoField As String
        
        Private riservatoField As Boolean
        
        ''' <summary>
        ''' A Double written with culture-invariant formatting. For example, 12.5 is sent as "12.5"
        ''' even where the local decimal separator is a comma. Special values also serialize, as
        ''' "NaN" and "INF".
        ''' </summary>
        Private importoPostaField As Double
        
        Private docInformaticoField As Boolean
        
        Private comunicazDataField As String
        
        Private comunicazNumField As String
        
        ''' <summary>
        ''' Formatted the same way as importoPostaField. It is always present in the XML, with 0
        ''' when unset.
        ''' </summary>
        Private comunicazImportoField As Double
        
        ''' <summary>
        ''' Any Integer passes, with no enumeration check.
        ''' </summary>
        Private comunicazTipoProceduraField As Integer
        
        Private comunicazTipoFunzioneField As String
        
        Private comunicazTipoDocumentoField As String
        
        Private comunicazNumOrdinativoField As String
        
        ''' <summary>
        ''' Serialized as a ListaMittDest wrapper element with one ProtoMittDest child per entry, in
        ''' array order. Nothing omits the wrapper, and an empty array writes an empty wrapper.
        ''' </summary>
        Private listaMittDestField() As ProtoMittDest
        
        ''' <summary>
        ''' Follows the same wrapper-and-items layout as listaMittDestField, using DocFile children.
        ''' Each DocFile's bytes are base64-encoded inside it, so message size grows with every
        ''' attached file.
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
                ' The setter only stores the flag. Nothing here clears or locks other members when
                ' it is set.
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
                ' Returns the stored array instance. Arrays do not grow in place, so adding an
                ' entry means building a new array and assigning it through the setter.
                Return Me.listaMittDestField
            End Get
            Set
                Me.listaMittDestField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ListaDocFile() As DocFile()
            Get
                Return Me.listaDocFileField
            End Get
            Set
                ' Replaces the whole list by reference. The previous array is no longer
                ' serialized, though other holders of it still see its contents.
                Me.listaDocFileField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMittDestListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The raw result array handed in at completion. Result reads only element 0, so any
        ''' further elements are kept but not exposed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in the same assembly can create these objects. It supplies
        ''' the exception and cancelled flag that the base class checks later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores exception, cancelled and userState and exposes them as Error,
            ' Cancelled and UserState. All three can be read without throwing, unlike Result.
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference without copying or checking its length.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                ' When Error is set, this throws TargetInvocationException wrapping it; otherwise,
                ' if the call was cancelled, it throws InvalidOperationException. A handler should
                ' test Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' CType from Object returns Nothing when slot 0 holds Nothing, and throws
                ' InvalidCastException when slot 0 holds another type. For example, a String
                ' stored there cannot be read as String().
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DownloadFileSuAmbienteLavoroTempCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Built the same way as the other completion classes. If an empty array is passed and no
        ''' error is set, Result throws IndexOutOfRangeException on results(0).
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads slot 0 as Byte(). Each read returns the same array, so writing into it
                ' changes what later readers of Result see.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DownloadFileSuAmbienteLetturaTempCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Byte()
            Get
                ' The check runs on every read of Result, not once. Each access to a failed or
                ' cancelled result throws again.
                Me.RaiseExceptionIfNecessary
                ' A Nothing in slot 0 yields Nothing, not an empty array, so test for Nothing
                ' before taking Length.
                Return CType(Me.results(0),Byte())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UploadFileSuAmbienteProtettoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType on a String is a plain reference conversion. Nothing stays Nothing, and
                ' the text is not trimmed or parsed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDocFileListCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array as given. Later changes to the array by its creator are visible
            ' through Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the stored String() itself. Two handlers reading Result share one array,
                ' and a change made by one is seen by the other.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TestaDocFileApertoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps userState untouched. This lets a caller match this completion
            ' to the call that started it when several run at the same time.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns whatever String sits in slot 0. No conversion to a number or Boolean is
                ' done here.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InsertNewDocCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the cast whenever the call failed. The cast below therefore only
                ' runs for a completed, uncancelled call.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 must hold a String or Nothing. Any other object type makes this read
                ' throw InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetScanParamCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passes the three status values straight to the base constructor, unchanged and
            ' unchecked.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' The String is returned as received. Any structure inside it is left for the
                ' caller to parse.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFrasePDFAutomatizzatoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Same pattern as the other completion classes: the base class owns the status values,
            ' and this class owns only the results array.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Reads only slot 0, with any later elements ignored. Nothing returned here means
                ' slot 0 held Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetElencoFascDigitaliCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Holds the reference. Replacing elements of the array afterwards changes what Result
            ' returns.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the stored String() without copying. An empty array and Nothing are
                ' different results, so check both.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EliminaFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No length check is made, so Result depends on the array having at least one element.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A successful completion can still carry Nothing here. Cancelled or Error, not a
                ' Nothing Result, is what marks a failed call.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDettagliFileApertoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array for the Result property below, which exposes only the String() in
            ' slot 0.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws InvalidCastException if slot 0 holds a single String rather than a
                ' String(). Nothing converts between the two shapes.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetDettagliFileApertoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the reference as passed; no copy is taken.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 cast to String. Reading Result twice returns the same String
                ' reference.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class OrdinaFileCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Only the array is kept here. The cancelled flag lives in the base class and is read
            ' through Cancelled.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws the stored exception wrapped in TargetInvocationException, not the
                ' original type. Catch code should look at InnerException, or read Error directly.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOlimpoDocumentiParamCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference; neither its length nor its element types are checked.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 as String, with Nothing passed through unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetFigliFascDigitaliCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array without copying. Result exposes only its first element.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the String() in slot 0 as it stands, with no sorting, filtering or
                ' removal of Nothing entries.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDocCollegatiFascDigitaliCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the reference passed in. Result indexes it only after the error and
            ' cancellation checks.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' A String() result shared by reference. Callers that modify it should copy it
                ' first if other handlers also read it.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class NuovaEMailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Same construction as the other completion classes, with no work beyond storing the
            ' array.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 as String after the error and cancellation checks.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProtocollaSuEgistoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the results array; the base class holds the exception and user state.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Cast from Object to String. Nothing is returned as Nothing, and any non-String
                ' value throws.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ArchiviaFileSuOlimpoPerConservazCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array by reference for the Result read below.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Throws on every read if the call failed. Read Error first when the outcome is
                ' unknown.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ScriviLottoArchiviazioneCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy or validation is made. An empty array only fails when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns the String held in slot 0, unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TestaFunzionamentoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array unchanged; Result is the only member that reads it.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' A String result that is not interpreted here. Any success or failure wording
                ' inside it is for the caller to check, separately from Error.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreaPdfCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Same construction as the classes above: status goes to the base class, and results
            ' is kept as given.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns slot 0 as String after RaiseExceptionIfNecessary. A cancelled call
                ' throws InvalidOperationException here instead of returning.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
