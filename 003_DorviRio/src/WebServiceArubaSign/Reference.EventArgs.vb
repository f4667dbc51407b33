' Holds an XML-serializable certificate-list type and one completion-argument class for each
' asynchronous web service operation of a signing client. Each completion class receives the
' operation's raw results array, exception, cancellation flag and user state through a Friend
' constructor, so only code in the same assembly creates them. The Result property is the only way
' these classes expose the outcome. It first rethrows a stored error or cancellation through
' RaiseExceptionIfNecessary, then casts the first array element to the operation's return type.
' Reading Result after a failed or cancelled call therefore throws instead of returning a value.
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceArubaSign
    
    ''' <summary>
    ''' This is the serializable shape of a certificate list. XmlSerializer maps each public
    ''' property to an element, and the type itself sits in the XML namespace given on XmlType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class userCertList
        
        ''' <summary>
        ''' The backing fields hold whatever XmlSerializer or a caller assigns through the setters.
        ''' Nothing here validates or copies the arrays.
        ''' </summary>
        Private app1Field() As cert
        
        Private app2Field() As cert
        
        Private descriptionField As String
        
        Private statusField As String
        
        ''' <summary>
        ''' Because XmlElement is applied to an array, each item is written as a repeated app1
        ''' element with no wrapping parent. IsNullable means a Nothing entry becomes an element
        ''' marked xsi:nil instead of being skipped. Unqualified form leaves the element name
        ''' without a namespace.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("app1", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property app1() As cert()
            Get
                Return Me.app1Field
            End Get
            Set
                Me.app1Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' This is serialized exactly like app1, under the element name app2. The two arrays are
        ''' independent, and either one stays Nothing when the XML has no matching elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("app2", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)>  _
        Public Property app2() As cert()
            Get
                Return Me.app2Field
            End Get
            Set
                Me.app2Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name defaults to the property name, since the attribute gives no name.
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
        ''' status is read and written as plain text. This class attaches no meaning or allowed
        ''' values to it.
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
    ''' Completion data for the ping operation, whose outcome is a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pingCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This is the raw outcome array as it was handed in. Result reads only element 0, so any
        ''' extra elements are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only code in this assembly can build these objects. The last three arguments go straight
        ''' to AsyncCompletedEventArgs, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' This stores the caller's array reference, not a copy, so later changes to that array
            ' show through Result.
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' This must run before results is touched. When the call failed or was cancelled,
                ' it throws a TargetInvocationException wrapping Error, or an
                ' InvalidOperationException. Callers therefore see the real failure instead of a
                ' null or index error from a missing array.
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String follows Visual Basic conversion rules, so a
                ' non-string element is converted to text rather than rejected. A Nothing element
                ' yields Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for listCert. Result returns the userCertList declared above, with its app1
    ''' and app2 arrays as deserialized.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class listCertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' results may be Nothing only when exception is set or cancelled is True, because Result
        ''' then throws before indexing. Otherwise the array must have at least one element.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As userCertList
            Get
                Me.RaiseExceptionIfNecessary
                ' This is a direct reference cast. An element of any other type throws
                ' InvalidCastException, and Nothing passes through as Nothing.
                Return CType(Me.results(0),userCertList)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for pkcs7signV2. Its Result type, signReturnV2, is shared with addpkcs7sign,
    ''' pdfsignatureV2, xmlsignature and pkcs7signhash, so one handler for that type serves all five
    ''' results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pkcs7signV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The constructor stores results without checking its length or element type. Mismatches
        ''' surface only when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturnV2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),signReturnV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for tsd. The tsd, m7m and tsr operations all report a markReturn, and these
    ''' classes differ only in which operation's completion they carry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class tsdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As markReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' If the first element is not a markReturn, this throws InvalidCastException once
                ' the error check has passed.
                Return CType(Me.results(0),markReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' This has the same shape as tsdCompletedEventArgs. Keeping it a separate class lets handlers
    ''' tell m7m completions apart by type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class m7mCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As markReturn
            Get
                ' This check runs on every read of Result, not just the first, so repeated reads
                ' after a failure keep throwing.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),markReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for tsr, the third operation that reports a markReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class tsrCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' exception and cancelled are not examined here; they take effect only when Result is
        ''' read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As markReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),markReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for addpkcs7sign, which returns signReturnV2 like pkcs7signV2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class addpkcs7signCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This is set once in the constructor and never reassigned inside the class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturnV2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),signReturnV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for pdfsignatureV2, another operation that reports signReturnV2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pdfsignatureV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturnV2
            Get
                Me.RaiseExceptionIfNecessary
                ' Only element 0 is taken, and its contents are not inspected here. Any check of
                ' the fields of the returned object is left to the caller.
                Return CType(Me.results(0),signReturnV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' pkcs7sign and pdfsignature are the two operations here whose Result is typed signReturn
    ''' rather than signReturnV2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pkcs7signCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' This throws InvalidCastException if element 0 holds something that cannot be
                ' cast to signReturn.
                Return CType(Me.results(0),signReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for pdfsignature, paired with pkcs7sign through the shared signReturn result
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pdfsignatureCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),signReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for listprocess, the only operation here whose Result is a string array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class listprocessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String()
            Get
                Me.RaiseExceptionIfNecessary
                ' Unlike the single-string results, a String() target is a plain array cast. An
                ' element that is not a string array throws InvalidCastException, and Nothing
                ' comes back as Nothing, so check for Nothing before iterating.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for signhash, which returns signHashReturn. Compare pkcs7signhash, which
    ''' reports signReturnV2 instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class signhashCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signHashReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast targets exactly the declared Result type. If the operation's return
                ' type changes, this property type and this cast must change together.
                Return CType(Me.results(0),signHashReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for xmlsignature. Its batch counterpart, xmlsignature_multiple, reports
    ''' signReturnV2Multiple instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class xmlsignatureCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturnV2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),signReturnV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for opensession. Result is a string that this class passes back unchanged.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class opensessionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' String conversion follows the same Visual Basic rules as in
                ' pingCompletedEventArgs. An empty results array throws IndexOutOfRangeException
                ' once the error check passes.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for closesession, which also returns a string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class closesessionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Reading Result on a cancelled closesession throws InvalidOperationException from the
        ''' base class instead of returning text.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for pkcs7signhash, which returns signReturnV2. Its batch form,
    ''' pkcs7signhash_multiple, returns signReturnV2Multiple.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pkcs7signhashCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturnV2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),signReturnV2)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for listCertAuth. Its Result type, userCertListAuth, is separate from the
    ''' userCertList declared in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class listCertAuthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The constructor accepts an array with an element of the wrong type; the mismatch fails
        ''' only at the cast in Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As userCertListAuth
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),userCertListAuth)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for verifyOtp. Both verifyOtp and sendCredential report arssReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class verifyOtpCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As arssReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' If the call recorded both an error and cancellation, the base check reports the
                ' error first.
                Return CType(Me.results(0),arssReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for sendCredential, the second operation that reports arssReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class sendCredentialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The base class keeps userState as UserState, so a handler can match this completion to
        ''' the call that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As arssReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),arssReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the batch form of pkcs7signV2. All four classes named with _multiple
    ''' return signReturnV2Multiple.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pkcs7signV2_multipleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturnV2Multiple
            Get
                Me.RaiseExceptionIfNecessary
                ' The batch outcome is still one object at index 0, not one array element per
                ' item.
                Return CType(Me.results(0),signReturnV2Multiple)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the batch form of pkcs7signhash.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pkcs7signhash_multipleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturnV2Multiple
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),signReturnV2Multiple)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the batch form of pdfsignatureV2.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class pdfsignatureV2_multipleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturnV2Multiple
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),signReturnV2Multiple)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for the batch form of xmlsignature.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class xmlsignature_multipleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As signReturnV2Multiple
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),signReturnV2Multiple)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for retriveCredential, typed to retriveCredentialReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class retriveCredentialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As retriveCredentialReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),retriveCredentialReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for auth_methods, which returns authMethodsReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class auth_methodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As authMethodsReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),authMethodsReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for encryptedEnvelope. Its Result type is named encryptedEnvelopReturn, and
    ''' that exact name must be used when referring to it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class encryptedEnvelopeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As encryptedEnvelopReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing passes through as Nothing; an element of another type throws
                ' InvalidCastException.
                Return CType(Me.results(0),encryptedEnvelopReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for test_otp. Both test_otp and change_password report gwReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class test_otpCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As gwReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),gwReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for credentials_query, which returns credentialListReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class credentials_queryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As credentialListReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),credentialListReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for change_password, the other operation that reports gwReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class change_passwordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As gwReturn
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),gwReturn)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for getVersion, a string-valued operation like ping, opensession and
    ''' closesession.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for verify, which returns verifyReturn.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class verifyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As verifyReturn
            Get
                Me.RaiseExceptionIfNecessary
                ' A successful verify call whose first element is Nothing yields Nothing here. A
                ' Nothing Result therefore does not by itself mean the call failed.
                Return CType(Me.results(0),verifyReturn)
            End Get
        End Property
    End Class
    
End Namespace
