Namespace WebServiceArubaSign
    
    ''' <summary>
    ''' Reply to a V2 signing call. Each child element takes its name from the property name exactly
    ''' as written. Unqualified means the child elements carry no namespace, while the type itself
    ''' belongs to the namespace in XmlTypeAttribute. Renaming a property, or changing its case,
    ''' changes the element name, and the value the service sends then stays Nothing on read.
    ''' DebuggerStepThrough makes the debugger step over these accessors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class signReturnV2
        Inherits Object
        
        ''' <summary>
        ''' Backing store for binaryoutput. XmlSerializer reads and writes through the public
        ''' property, not this field. Serializable means runtime serialization records the field
        ''' under its own name, so renaming it changes that serialized form.
        ''' </summary>
        Private binaryoutputField() As Byte
        
        ''' <summary>
        ''' Stays Nothing when the reply has no description element, because the reader only assigns
        ''' members whose elements it finds.
        ''' </summary>
        Private descriptionField As String
        
        Private dstPathField As String
        
        Private return_codeField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' A second byte payload beside binaryoutput. Each is filled on its own, so a reply may
        ''' fill one, both or neither, and each needs its own Nothing check.
        ''' </summary>
        Private streamField() As Byte
        
        ''' <summary>
        ''' base64Binary means the bytes travel as base64 text, four characters for every three
        ''' bytes. For example, a 1,048,576-byte result takes 1,398,104 characters in the reply,
        ''' before the SOAP envelope is added. A Nothing array omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property binaryoutput() As Byte()
            Get
                ' Hands back the stored array itself, not a copy. Changing an element through the
                ' returned reference changes what this object holds.
                Return Me.binaryoutputField
            End Get
            Set
                ' Stores the reference as given, with no length or content check. Later edits to
                ' the caller's array therefore show up here as well.
                Me.binaryoutputField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No parsing or trimming happens here. The value is the text exactly as the reply held it,
        ''' or Nothing when the element is missing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A plain string with no path handling. This type never opens, checks or normalises it as
        ''' a file path.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dstPath() As String
            Get
                Return Me.dstPathField
            End Get
            Set
                Me.dstPathField = value
            End Set
        End Property
        
        ''' <summary>
        ''' return_code is kept as text with no conversion, so compare codes as strings. Expect
        ''' Nothing when the reply has no such element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property return_code() As String
            Get
                Return Me.return_codeField
            End Get
            Set
                Me.return_codeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing in this type ties status to return_code. The two are read independently, so code
        ''' that checks only one of them sees only part of the outcome.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the same base64 handling as binaryoutput. For example, a 3,000-byte array takes
        ''' 3,000 / 3 × 4 = 4,000 characters on the wire.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property stream() As Byte()
            Get
                Return Me.streamField
            End Get
            Set
                Me.streamField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply that carries only an outcome, with no document or signature bytes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class arssReturn
        Inherits Object
        
        ''' <summary>
        ''' Nothing until a reply that holds a description element is read into this object.
        ''' </summary>
        Private descriptionField As String
        
        Private return_codeField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' All three members are strings, so any of them can be Nothing. No value-type member here
        ''' carries a default into a reply that omits an element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same element name as in the signing replies. Codes are compared as plain text, so a
        ''' leading zero or a stray space makes two codes unequal, since nothing here converts them
        ''' to numbers.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property return_code() As String
            Get
                Return Me.return_codeField
            End Get
            Set
                Me.return_codeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read as text with no mapping to an enumeration. An unexpected value passes through
        ''' unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' List of certificates for a user. Unlike the signing replies it has no return_code element,
    ''' so status and description are the only outcome fields it reads.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class userCertListAuth
        Inherits Object
        
        ''' <summary>
        ''' The reader builds this array while it reads, so its length matches the number of certs
        ''' elements found, in the order they appeared.
        ''' </summary>
        Private certsField() As cert
        
        Private descriptionField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' The certs arrive as repeated sibling elements with no wrapper. When the reply holds
        ''' none, this property can be Nothing rather than an empty array, so guard before looping.
        ''' An entry marked xsi:nil reads back as a Nothing element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("certs", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property certs() As cert()
            Get
                ' Returns the same array the reader built. Check the array for Nothing and then
                ' each entry, since xsi:nil entries come back as Nothing.
                Return Me.certsField
            End Get
            Set
                Me.certsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when the list reply carries no description element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' One of only two outcome fields in this type. It is Nothing when the element is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A certificate entry. value is decoded from base64 into raw bytes, and no certificate parsing
    ''' is done here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class cert
        Inherits Object
        
        ''' <summary>
        ''' Kept as text. Nothing here checks that ids are unique within a certs list.
        ''' </summary>
        Private idField As String
        
        ''' <summary>
        ''' Holds the bytes after base64 decoding. For example, a 1,200-byte certificate arrives as
        ''' 1,600 characters of text.
        ''' </summary>
        Private valueField() As Byte
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Because DataType is base64Binary, text in this element that is not valid base64 makes
        ''' reading the reply fail, rather than leaving a partial array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property value() As Byte()
            Get
                ' Returns the stored array reference. Callers that change it change this entry.
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' A single transform entry: a type paired with its Specified flag and a value string. Entries
    ''' travel inside xmlSignatureParameter.transforms, and value is left out of the message when it
    ''' is Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class transform
        Inherits Object
        
        ''' <summary>
        ''' This field starts as the first member of transformType. A reply without a type element
        ''' leaves that default in place with typeSpecified False, so check the flag before trusting
        ''' the value.
        ''' </summary>
        Private typeField As transformType
        
        ''' <summary>
        ''' False by default. A newly created transform therefore writes no type element until this
        ''' is set True.
        ''' </summary>
        Private typeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Sent as given. Nothing here checks that the text fits the chosen type.
        ''' </summary>
        Private valueField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property type() As transformType
            Get
                ' Returns the field even while typeSpecified is False. A reply without a type
                ' element therefore still yields the default member here.
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag off the wire. XmlSerializer pairs it with type through the
        ''' "Specified" suffix and writes type only when this flag is True, so setting type alone
        ''' leaves the element out of the message.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property typeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set
                ' Setting the flag back to False drops the element again on the next write, while
                ' typeField keeps its last value.
                Me.typeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when not Nothing. It is unqualified like every other element in these
        ''' types.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property value() As String
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Options for an XML signature: canonicalizedType and type, each with a Specified flag, plus a
    ''' list of transform entries. Both flags start False, so a new instance with transforms left
    ''' Nothing writes an empty element with no children.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class xmlSignatureParameter
        Inherits Object
        
        ''' <summary>
        ''' Starts at the type's default value. It is meaningful only while
        ''' canonicalizedTypeFieldSpecified is True.
        ''' </summary>
        Private canonicalizedTypeField As canonicalizedType
        
        Private canonicalizedTypeFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing by default, and then no transforms elements are written. An empty array also
        ''' writes none, so the receiver cannot tell those two cases apart.
        ''' </summary>
        Private transformsField() As transform
        
        Private typeField As xmlSignatureType
        
        Private typeFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property canonicalizedType() As canonicalizedType
            Get
                ' Returns the stored value whether or not canonicalizedTypeSpecified is True.
                Return Me.canonicalizedTypeField
            End Get
            Set
                Me.canonicalizedTypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same pairing as in transform: canonicalizedType is written only while this flag is True,
        ''' and it reads back False when the reply has no such element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property canonicalizedTypeSpecified() As Boolean
            Get
                Return Me.canonicalizedTypeFieldSpecified
            End Get
            Set
                Me.canonicalizedTypeFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The array goes out as repeated sibling transforms elements with no wrapper element.
        ''' IsNullable makes a Nothing entry go out as an element marked xsi:nil instead of being
        ''' dropped, so the count on the wire matches the array length.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("transforms", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property transforms() As transform()
            Get
                Return Me.transformsField
            End Get
            Set
                Me.transformsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only while typeSpecified is True. On read, the element's presence sets that
        ''' flag.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property type() As xmlSignatureType
            Get
                ' Returns the field regardless of typeSpecified, so read the flag first to know
                ' whether the reply supplied a type.
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set this to True along with type, or the type element is never sent and the service sees
        ''' no signature type at all.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property typeSpecified() As Boolean
            Get
                Return Me.typeFieldSpecified
            End Get
            Set
                Me.typeFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Reply to a hash signing call: signature bytes, certificate bytes and certID, plus
    ''' description, return_code and status as text. Every member is a reference type, so any
    ''' element missing from the reply leaves that property Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class signHashReturn
        Inherits Object
        
        ''' <summary>
        ''' Raw certificate bytes after base64 decoding. Nothing here parses them.
        ''' </summary>
        Private certField() As Byte
        
        Private certIDField As String
        
        Private descriptionField As String
        
        Private return_codeField As String
        
        ''' <summary>
        ''' Raw signature bytes. For example, a 256-byte signature arrives as 344 characters, from
        ''' 86 groups of 3 bytes × 4 characters.
        ''' </summary>
        Private signatureField() As Byte
        
        Private statusField As String
        
        ''' <summary>
        ''' This element is named cert, like the cert class, but the mapping follows the property
        ''' type Byte(). It therefore reads base64 text, not a nested element with id and value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property cert() As Byte()
            Get
                ' Returns the decoded array itself, not a copy.
                Return Me.certField
            End Get
            Set
                Me.certField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property certID() As String
            Get
                Return Me.certIDField
            End Get
            Set
                Me.certIDField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text, compared as a string. It is Nothing when the reply omits it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property return_code() As String
            Get
                Return Me.return_codeField
            End Get
            Set
                Me.return_codeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property signature() As Byte()
            Get
                ' Returns the stored signature array reference. Editing it alters this reply
                ' object.
                Return Me.signatureField
            End Get
            Set
                Me.signatureField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request carrying hash bytes together with a separate hashtype string. Nothing here checks
    ''' that the hash length matches the named type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class signHashRequest
        Inherits Object
        
        ''' <summary>
        ''' Sent as text when set, and left out of the message when Nothing.
        ''' </summary>
        Private certIDField As String
        
        ''' <summary>
        ''' The bytes are sent exactly as given, and this type does not compute them. A 32-byte
        ''' value goes out as 44 characters: 11 groups × 4, with one padding character.
        ''' </summary>
        Private hashField() As Byte
        
        ''' <summary>
        ''' A plain string. This type holds no list of allowed values and does not compare it with
        ''' the length of hash.
        ''' </summary>
        Private hashtypeField As String
        
        ''' <summary>
        ''' Nested element of type auth. When Nothing, the identity element is omitted.
        ''' </summary>
        Private identityField As auth
        
        Private requirecertField As Boolean
        
        ''' <summary>
        ''' Sent as given. Nothing here creates or checks a session value.
        ''' </summary>
        Private session_idField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property certID() As String
            Get
                Return Me.certIDField
            End Get
            Set
                Me.certIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing array leaves the hash element out of the request entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property hash() As Byte()
            Get
                Return Me.hashField
            End Get
            Set
                Me.hashField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property hashtype() As String
            Get
                Return Me.hashtypeField
            End Get
            Set
                Me.hashtypeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The nested auth object is written in full whenever it is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property identity() As auth
            Get
                Return Me.identityField
            End Get
            Set
                Me.identityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Boolean is a value type, so this element is always sent. If it is never set, the
        ''' service receives False.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property requirecert() As Boolean
            Get
                Return Me.requirecertField
            End Get
            Set
                Me.requirecertField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain string element, omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property session_id() As String
            Get
                Return Me.session_idField
            End Get
            Set
                Me.session_idField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Signing reply that carries output bytes under bynaryoutput, plus description, dstPath,
    ''' return_code and status as text. Unlike signReturnV2 and markReturn, it has no stream member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class signReturn
        Inherits Object
        
        ''' <summary>
        ''' Backing store for bynaryoutput. It keeps that spelling, like the property it serves.
        ''' </summary>
        Private bynaryoutputField() As Byte
        
        Private descriptionField As String
        
        Private dstPathField As String
        
        Private return_codeField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' The reply is read under this exact element name. signReturnV2 reads binaryoutput
        ''' instead, so the two reply types cannot stand in for each other.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property bynaryoutput() As Byte()
            Get
                Return Me.bynaryoutputField
            End Get
            Set
                Me.bynaryoutputField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing when the reply carries no description element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returned as text. Nothing in this type uses it as a file path.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dstPath() As String
            Get
                Return Me.dstPathField
            End Get
            Set
                Me.dstPathField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text, compared as a string, as in the other reply types.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property return_code() As String
            Get
                Return Me.return_codeField
            End Get
            Set
                Me.return_codeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read independently of return_code. This type does not keep the two consistent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Signing request with input bytes in bynaryinput, certID, srcName and dstNmae, an auth
    ''' identity, notification fields and a transport value. Unlike signRequestV2, it has no stream,
    ''' session_id, profile or tsa_identity members, and transport is its only member that is always
    ''' written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class signRequest
        Inherits Object
        
        ''' <summary>
        ''' Backing store for bynaryinput. The element name comes from the property, not from this
        ''' field.
        ''' </summary>
        Private bynaryinputField() As Byte
        
        ''' <summary>
        ''' Plain text, sent when not Nothing.
        ''' </summary>
        Private certIDField As String
        
        Private dstNmaeField As String
        
        Private identityField As auth
        
        Private notity_idField As String
        
        Private notitymailField As String
        
        ''' <summary>
        ''' A plain string. Nothing here checks it against the bytes in bynaryinput.
        ''' </summary>
        Private srcNameField As String
        
        ''' <summary>
        ''' Starts at its default value, and that default is what transport sends unless it is
        ''' assigned.
        ''' </summary>
        Private transportField As typeTransport
        
        ''' <summary>
        ''' Base64 text on the wire. For example, a 10-byte input becomes 16 characters, with the
        ''' last group padded by two = signs.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property bynaryinput() As Byte()
            Get
                Return Me.bynaryinputField
            End Get
            Set
                Me.bynaryinputField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted from the request when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property certID() As String
            Get
                Return Me.certIDField
            End Get
            Set
                Me.certIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent under this exact element name. signRequestV2 uses dstName, so copying values
        ''' between the two types must map the names by hand.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dstNmae() As String
            Get
                Return Me.dstNmaeField
            End Get
            Set
                Me.dstNmaeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The nested auth element is written only when this is not Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property identity() As auth
            Get
                Return Me.identityField
            End Get
            Set
                Me.identityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as notity_id, exactly as spelled here. The V2 request and MarkRequest use
        ''' notify_id.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property notity_id() As String
            Get
                Return Me.notity_idField
            End Get
            Set
                Me.notity_idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as notitymail. Other request types here use notifymail, and the service matches on
        ''' the exact name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property notitymail() As String
            Get
                Return Me.notitymailField
            End Get
            Set
                Me.notitymailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent as given, and omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property srcName() As String
            Get
                Return Me.srcNameField
            End Get
            Set
                Me.srcNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' There is no Specified companion here, so transport is always written. An unset value
        ''' goes out as the first member of typeTransport, never as an absent element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transport() As typeTransport
            Get
                Return Me.transportField
            End Get
            Set
                Me.transportField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds a single string member, t, written as an unqualified element of that name and left out
    ''' when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class dictionarySignedAttributes
        Inherits Object
        
        ''' <summary>
        ''' Backing store for t. Reading a reply that has no t element leaves it Nothing.
        ''' </summary>
        Private tField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property t() As String
            Get
                Return Me.tField
            End Get
            Set
                Me.tField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Appearance of a signature on a PDF page. Every Integer and Boolean member is a value type
    ''' and is always written. An instance left unset therefore sends page 0, all four corner values
    ''' 0 and every flag False, so fill each field the service needs before sending. The String and
    ''' byte members are left out of the message when they are Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class pdfSignApparence
        Inherits Object
        
        ''' <summary>
        ''' Sent when not Nothing. Nothing here stops both image and imageBin being set, and each is
        ''' written on its own.
        ''' </summary>
        Private imageField As String
        
        Private imageBinField() As Byte
        
        ''' <summary>
        ''' Always written, as the text true or false.
        ''' </summary>
        Private imageOnlyField As Boolean
        
        ''' <summary>
        ''' An Integer with the full Int32 range. Nothing here checks it against rightx, so leftx
        ''' 100 with rightx 50 is sent unchanged.
        ''' </summary>
        Private leftxField As Integer
        
        ''' <summary>
        ''' Like leftx, written as decimal text with no range check against righty.
        ''' </summary>
        Private leftyField As Integer
        
        Private locationField As String
        
        ''' <summary>
        ''' Written as decimal text. It is 0 unless set, and negative values pass through unchanged.
        ''' </summary>
        Private pageField As Integer
        
        ''' <summary>
        ''' Optional text. A Nothing value leaves the element out.
        ''' </summary>
        Private reasonField As String
        
        Private rightxField As Integer
        
        Private rightyField As Integer
        
        ''' <summary>
        ''' Sent exactly as set, and omitted when Nothing.
        ''' </summary>
        Private testoField As String
        
        ''' <summary>
        ''' Always written, and False unless set.
        ''' </summary>
        Private bScaleFontField As Boolean
        
        Private bShowDateTimeField As Boolean
        
        ''' <summary>
        ''' An Integer, not a named set of values, so any Int32 is sent. This type gives no meaning
        ''' to particular numbers.
        ''' </summary>
        Private resizeModeField As Integer
        
        ''' <summary>
        ''' Always written, and False unless set.
        ''' </summary>
        Private preservePDFAField As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property image() As String
            Get
                Return Me.imageField
            End Get
            Set
                Me.imageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Base64 text on the wire. For example, a 3,000-byte image adds 4,000 characters to the
        ''' request.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property imageBin() As Byte()
            Get
                Return Me.imageBinField
            End Get
            Set
                Me.imageBinField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property imageOnly() As Boolean
            Get
                Return Me.imageOnlyField
            End Get
            Set
                Me.imageOnlyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as decimal text, so 72 goes out as the element leftx holding 72.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property leftx() As Integer
            Get
                Return Me.leftxField
            End Get
            Set
                Me.leftxField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property lefty() As Integer
            Get
                Return Me.leftyField
            End Get
            Set
                Me.leftyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Goes out as decimal text in the same way as the corner values.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property page() As Integer
            Get
                Return Me.pageField
            End Get
            Set
                Me.pageField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property reason() As String
            Get
                Return Me.reasonField
            End Get
            Set
                Me.reasonField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No check relates rightx to leftx. Both are sent exactly as held.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property rightx() As Integer
            Get
                Return Me.rightxField
            End Get
            Set
                Me.rightxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No check relates righty to lefty. Both are sent exactly as held.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property righty() As Integer
            Get
                Return Me.rightyField
            End Get
            Set
                Me.rightyField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property testo() As String
            Get
                Return Me.testoField
            End Get
            Set
                Me.testoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property bScaleFont() As Boolean
            Get
                Return Me.bScaleFontField
            End Get
            Set
                Me.bScaleFontField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property bShowDateTime() As Boolean
            Get
                Return Me.bShowDateTimeField
            End Get
            Set
                Me.bShowDateTimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always present in the message. It is 0 when never assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property resizeMode() As Integer
            Get
                Return Me.resizeModeField
            End Get
            Set
                Me.resizeModeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property preservePDFA() As Boolean
            Get
                Return Me.preservePDFAField
            End Get
            Set
                Me.preservePDFAField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same element names as signReturnV2, but it is a separate type. XmlSerializer maps by the
    ''' declared type, so a markReturn cannot be read as a signReturnV2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class markReturn
        Inherits Object
        
        ''' <summary>
        ''' Backing store for binaryoutput. It is Nothing when the reply has no such element.
        ''' </summary>
        Private binaryoutputField() As Byte
        
        Private descriptionField As String
        
        Private dstPathField As String
        
        Private return_codeField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Filled independently of binaryoutput, so check both for Nothing.
        ''' </summary>
        Private streamField() As Byte
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property binaryoutput() As Byte()
            Get
                Return Me.binaryoutputField
            End Get
            Set
                Me.binaryoutputField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dstPath() As String
            Get
                Return Me.dstPathField
            End Get
            Set
                Me.dstPathField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Text, compared as a string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property return_code() As String
            Get
                Return Me.return_codeField
            End Get
            Set
                Me.return_codeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Returns the decoded bytes as a separate array from binaryoutput.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property stream() As Byte()
            Get
                Return Me.streamField
            End Get
            Set
                Me.streamField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request type named MarkRequest. user, password and url travel as plain string elements on
    ''' it, rather than through an auth object. Transport is always written, and binaryinput and
    ''' stream are two separate byte payloads. With no TypeName given, XmlTypeAttribute uses the
    ''' class name, so the schema type keeps its capital M.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class MarkRequest
        Inherits Object
        
        ''' <summary>
        ''' Plain text. It is omitted when Nothing.
        ''' </summary>
        Private userField As String
        
        ''' <summary>
        ''' Stored and sent exactly as given. Nothing here encodes, trims or checks it.
        ''' </summary>
        Private passwordField As String
        
        ''' <summary>
        ''' Held as a string. This type never parses it as a URI.
        ''' </summary>
        Private urlField As String
        
        Private transportField As typeTransport
        
        ''' <summary>
        ''' First of two byte payloads. Nothing here requires one of binaryinput and stream, or
        ''' stops both being set.
        ''' </summary>
        Private binaryinputField() As Byte
        
        Private srcNameField As String
        
        Private dstNameField As String
        
        Private notifymailField As String
        
        Private notify_idField As String
        
        ''' <summary>
        ''' Second byte payload, written only when not Nothing.
        ''' </summary>
        Private streamField() As Byte
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set
                Me.userField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property url() As String
            Get
                Return Me.urlField
            End Get
            Set
                Me.urlField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written, like transport in signRequest. Leaving it unset sends the first
        ''' typeTransport member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transport() As typeTransport
            Get
                Return Me.transportField
            End Get
            Set
                Me.transportField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Base64 on the wire. For example, 3,000 bytes become 4,000 characters.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property binaryinput() As Byte()
            Get
                Return Me.binaryinputField
            End Get
            Set
                Me.binaryinputField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property srcName() As String
            Get
                Return Me.srcNameField
            End Get
            Set
                Me.srcNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dstName() As String
            Get
                Return Me.dstNameField
            End Get
            Set
                Me.dstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property notifymail() As String
            Get
                Return Me.notifymailField
            End Get
            Set
                Me.notifymailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property notify_id() As String
            Get
                Return Me.notify_idField
            End Get
            Set
                Me.notify_idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted when Nothing, and written independently of binaryinput.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property stream() As Byte()
            Get
                Return Me.streamField
            End Get
            Set
                Me.streamField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three strings, password, user and tsaurl, carried as a nested element. signRequestV2 holds
    ''' one in tsa_identity, and any member left Nothing is omitted inside that element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class tsaAuth
        Inherits Object
        
        ''' <summary>
        ''' Sent as given, with no encoding applied here.
        ''' </summary>
        Private passwordField As String
        
        Private userField As String
        
        ''' <summary>
        ''' Kept as text. This type never parses it as an address.
        ''' </summary>
        Private tsaurlField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property user() As String
            Get
                Return Me.userField
            End Get
            Set
                Me.userField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tsaurl() As String
            Get
                Return Me.tsaurlField
            End Get
            Set
                Me.tsaurlField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' V2 signing request. identity and tsa_identity are nested elements, and leaving either one
    ''' Nothing omits that element from the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class signRequestV2
        Inherits Object
        
        ''' <summary>
        ''' Backing store for binaryinput. It is one of two byte payloads, along with streamField.
        ''' </summary>
        Private binaryinputField() As Byte
        
        Private certIDField As String
        
        Private dstNameField As String
        
        ''' <summary>
        ''' Nested auth element, omitted when Nothing.
        ''' </summary>
        Private identityField As auth
        
        Private notify_idField As String
        
        Private notifymailField As String
        
        ''' <summary>
        ''' Free text with no allowed list here. It is omitted when Nothing.
        ''' </summary>
        Private profileField As String
        
        Private requiredmarkField As Boolean
        
        Private session_idField As String
        
        ''' <summary>
        ''' Stored as text, not as a date type, so no conversion to or from DateTime happens here.
        ''' </summary>
        Private signingTimeField As String
        
        Private srcNameField As String
        
        ''' <summary>
        ''' Second byte payload. Nothing here requires binaryinput or stream, or stops both being
        ''' sent.
        ''' </summary>
        Private streamField() As Byte
        
        Private transportField As typeTransport
        
        ''' <summary>
        ''' Nested tsaAuth element, omitted when Nothing.
        ''' </summary>
        Private tsa_identityField As tsaAuth
        
        ''' <summary>
        ''' Free text, omitted when Nothing. This type keeps no list of levels.
        ''' </summary>
        Private signatureLevelField As String
        
        ''' <summary>
        ''' The input file goes into the request as base64 text, about a third larger than the file
        ''' itself. Leaving it Nothing omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property binaryinput() As Byte()
            Get
                Return Me.binaryinputField
            End Get
            Set
                Me.binaryinputField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Omitted when Nothing. This type does not check it against any certificate list.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property certID() As String
            Get
                Return Me.certIDField
            End Get
            Set
                Me.certIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Uses the dstName spelling that MarkRequest also uses.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property dstName() As String
            Get
                Return Me.dstNameField
            End Get
            Set
                Me.dstNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property identity() As auth
            Get
                Return Me.identityField
            End Get
            Set
                Me.identityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The notify_id spelling matches MarkRequest.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property notify_id() As String
            Get
                Return Me.notify_idField
            End Get
            Set
                Me.notify_idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The notifymail spelling matches MarkRequest.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property notifymail() As String
            Get
                Return Me.notifymailField
            End Get
            Set
                Me.notifymailField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Sent exactly as set, with no check against signatureLevel.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property profile() As String
            Get
                Return Me.profileField
            End Get
            Set
                Me.profileField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always sent. It is False unless set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property requiredmark() As Boolean
            Get
                Return Me.requiredmarkField
            End Get
            Set
                Me.requiredmarkField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain text, omitted when Nothing. Nothing here creates or checks it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property session_id() As String
            Get
                Return Me.session_idField
            End Get
            Set
                Me.session_idField = value
            End Set
        End Property
        
        ''' <summary>
        ''' signingTime is sent exactly as given. Nothing here formats or checks the text, so the
        ''' caller decides its format.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property signingTime() As String
            Get
                Return Me.signingTimeField
            End Get
            Set
                Me.signingTimeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property srcName() As String
            Get
                Return Me.srcNameField
            End Get
            Set
                Me.srcNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Base64 on the wire. For example, a 300-byte stream becomes 400 characters.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, DataType:="base64Binary")>  _
        Public Property stream() As Byte()
            Get
                Return Me.streamField
            End Get
            Set
                Me.streamField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Always written. An unset value sends the first typeTransport member.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property transport() As typeTransport
            Get
                Return Me.transportField
            End Get
            Set
                Me.transportField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When not Nothing, the whole tsaAuth object is written as a nested element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property tsa_identity() As tsaAuth
            Get
                Return Me.tsa_identityField
            End Get
            Set
                Me.tsa_identityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Declared last among the members. It is text, omitted when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>  _
        Public Property signatureLevel() As String
            Get
                Return Me.signatureLevelField
            End Get
            Set
                Me.signatureLevelField = value
            End Set
        End Property
    End Class
    
End Namespace
