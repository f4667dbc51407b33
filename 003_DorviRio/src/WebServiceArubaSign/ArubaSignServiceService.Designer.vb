Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WebServiceArubaSign
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ArubaSignServicePortBinding", [Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Class ArubaSignServiceService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Private pingOperationCompleted As System.Threading.SendOrPostCallback
        
        Private listCertOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pkcs7signV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private tsdOperationCompleted As System.Threading.SendOrPostCallback
        
        Private m7mOperationCompleted As System.Threading.SendOrPostCallback
        
        Private tsrOperationCompleted As System.Threading.SendOrPostCallback
        
        Private addpkcs7signOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pdfsignatureV2OperationCompleted As System.Threading.SendOrPostCallback
        
        Private pkcs7signOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pdfsignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private listprocessOperationCompleted As System.Threading.SendOrPostCallback
        
        Private signhashOperationCompleted As System.Threading.SendOrPostCallback
        
        Private xmlsignatureOperationCompleted As System.Threading.SendOrPostCallback
        
        Private opensessionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private closesessionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pkcs7signhashOperationCompleted As System.Threading.SendOrPostCallback
        
        Private listCertAuthOperationCompleted As System.Threading.SendOrPostCallback
        
        Private verifyOtpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private sendCredentialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pkcs7signV2_multipleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pkcs7signhash_multipleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private pdfsignatureV2_multipleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private xmlsignature_multipleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private retriveCredentialOperationCompleted As System.Threading.SendOrPostCallback
        
        Private auth_methodsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private encryptedEnvelopeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private test_otpOperationCompleted As System.Threading.SendOrPostCallback
        
        Private credentials_queryOperationCompleted As System.Threading.SendOrPostCallback
        
        Private change_passwordOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        Private verifyOperationCompleted As System.Threading.SendOrPostCallback
        
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        Public Sub New()
            MyBase.New
            Me.Url = Global.DorviRio.My.MySettings.Default.DrasaVik_WebServiceArubaSign_ArubaSignServiceService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        Public Event pingCompleted As pingCompletedEventHandler
        
        Public Event listCertCompleted As listCertCompletedEventHandler
        
        Public Event pkcs7signV2Completed As pkcs7signV2CompletedEventHandler
        
        Public Event tsdCompleted As tsdCompletedEventHandler
        
        Public Event m7mCompleted As m7mCompletedEventHandler
        
        Public Event tsrCompleted As tsrCompletedEventHandler
        
        Public Event addpkcs7signCompleted As addpkcs7signCompletedEventHandler
        
        Public Event pdfsignatureV2Completed As pdfsignatureV2CompletedEventHandler
        
        Public Event pkcs7signCompleted As pkcs7signCompletedEventHandler
        
        Public Event pdfsignatureCompleted As pdfsignatureCompletedEventHandler
        
        Public Event listprocessCompleted As listprocessCompletedEventHandler
        
        Public Event signhashCompleted As signhashCompletedEventHandler
        
        Public Event xmlsignatureCompleted As xmlsignatureCompletedEventHandler
        
        Public Event opensessionCompleted As opensessionCompletedEventHandler
        
        Public Event closesessionCompleted As closesessionCompletedEventHandler
        
        Public Event pkcs7signhashCompleted As pkcs7signhashCompletedEventHandler
        
        Public Event listCertAuthCompleted As listCertAuthCompletedEventHandler
        
        Public Event verifyOtpCompleted As verifyOtpCompletedEventHandler
        
        Public Event sendCredentialCompleted As sendCredentialCompletedEventHandler
        
        Public Event pkcs7signV2_multipleCompleted As pkcs7signV2_multipleCompletedEventHandler
        
        Public Event pkcs7signhash_multipleCompleted As pkcs7signhash_multipleCompletedEventHandler
        
        Public Event pdfsignatureV2_multipleCompleted As pdfsignatureV2_multipleCompletedEventHandler
        
        Public Event xmlsignature_multipleCompleted As xmlsignature_multipleCompletedEventHandler
        
        Public Event retriveCredentialCompleted As retriveCredentialCompletedEventHandler
        
        Public Event auth_methodsCompleted As auth_methodsCompletedEventHandler
        
        Public Event encryptedEnvelopeCompleted As encryptedEnvelopeCompletedEventHandler
        
        Public Event test_otpCompleted As test_otpCompletedEventHandler
        
        Public Event credentials_queryCompleted As credentials_queryCompletedEventHandler
        
        Public Event change_passwordCompleted As change_passwordCompletedEventHandler
        
        Public Event getVersionCompleted As getVersionCompletedEventHandler
        
        Public Event verifyCompleted As verifyCompletedEventHandler
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ping() As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            Dim results() As Object = Me.Invoke("ping", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub pingAsync()
            Me.pingAsync(Nothing)
        End Sub
        
        Public Overloads Sub pingAsync(ByVal userState As Object)
            If (Me.pingOperationCompleted Is Nothing) Then
                Me.pingOperationCompleted = AddressOf Me.OnpingOperationCompleted
            End If
            Me.InvokeAsync("ping", New Object(-1) {}, Me.pingOperationCompleted, userState)
        End Sub
        
        Private Sub OnpingOperationCompleted(ByVal arg As Object)
            If (Not (Me.pingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pingCompleted(Me, New pingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function listCert(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Identity As auth) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> userCertList
            Dim results() As Object = Me.Invoke("listCert", New Object() {Identity})
            Return CType(results(0),userCertList)
        End Function
        
        Public Overloads Sub listCertAsync(ByVal Identity As auth)
            Me.listCertAsync(Identity, Nothing)
        End Sub
        
        Public Overloads Sub listCertAsync(ByVal Identity As auth, ByVal userState As Object)
            If (Me.listCertOperationCompleted Is Nothing) Then
                Me.listCertOperationCompleted = AddressOf Me.OnlistCertOperationCompleted
            End If
            Me.InvokeAsync("listCert", New Object() {Identity}, Me.listCertOperationCompleted, userState)
        End Sub
        
        Private Sub OnlistCertOperationCompleted(ByVal arg As Object)
            If (Not (Me.listCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent listCertCompleted(Me, New listCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pkcs7signV2(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SignRequestV2 As signRequestV2, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal detached As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal [returnder] As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturnV2
            Dim results() As Object = Me.Invoke("pkcs7signV2", New Object() {SignRequestV2, detached, [returnder]})
            Return CType(results(0),signReturnV2)
        End Function
        
        Public Overloads Sub pkcs7signV2Async(ByVal SignRequestV2 As signRequestV2, ByVal detached As Boolean, ByVal [returnder] As Boolean)
            Me.pkcs7signV2Async(SignRequestV2, detached, [returnder], Nothing)
        End Sub
        
        Public Overloads Sub pkcs7signV2Async(ByVal SignRequestV2 As signRequestV2, ByVal detached As Boolean, ByVal [returnder] As Boolean, ByVal userState As Object)
            If (Me.pkcs7signV2OperationCompleted Is Nothing) Then
                Me.pkcs7signV2OperationCompleted = AddressOf Me.Onpkcs7signV2OperationCompleted
            End If
            Me.InvokeAsync("pkcs7signV2", New Object() {SignRequestV2, detached, [returnder]}, Me.pkcs7signV2OperationCompleted, userState)
        End Sub
        
        Private Sub Onpkcs7signV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.pkcs7signV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pkcs7signV2Completed(Me, New pkcs7signV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tsd(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal MarkRequest As MarkRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> markReturn
            Dim results() As Object = Me.Invoke("tsd", New Object() {MarkRequest})
            Return CType(results(0),markReturn)
        End Function
        
        Public Overloads Sub tsdAsync(ByVal MarkRequest As MarkRequest)
            Me.tsdAsync(MarkRequest, Nothing)
        End Sub
        
        Public Overloads Sub tsdAsync(ByVal MarkRequest As MarkRequest, ByVal userState As Object)
            If (Me.tsdOperationCompleted Is Nothing) Then
                Me.tsdOperationCompleted = AddressOf Me.OntsdOperationCompleted
            End If
            Me.InvokeAsync("tsd", New Object() {MarkRequest}, Me.tsdOperationCompleted, userState)
        End Sub
        
        Private Sub OntsdOperationCompleted(ByVal arg As Object)
            If (Not (Me.tsdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tsdCompleted(Me, New tsdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function m7m(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal MarkRequest As MarkRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> markReturn
            Dim results() As Object = Me.Invoke("m7m", New Object() {MarkRequest})
            Return CType(results(0),markReturn)
        End Function
        
        Public Overloads Sub m7mAsync(ByVal MarkRequest As MarkRequest)
            Me.m7mAsync(MarkRequest, Nothing)
        End Sub
        
        Public Overloads Sub m7mAsync(ByVal MarkRequest As MarkRequest, ByVal userState As Object)
            If (Me.m7mOperationCompleted Is Nothing) Then
                Me.m7mOperationCompleted = AddressOf Me.Onm7mOperationCompleted
            End If
            Me.InvokeAsync("m7m", New Object() {MarkRequest}, Me.m7mOperationCompleted, userState)
        End Sub
        
        Private Sub Onm7mOperationCompleted(ByVal arg As Object)
            If (Not (Me.m7mCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent m7mCompleted(Me, New m7mCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function tsr(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal MarkRequest As MarkRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> markReturn
            Dim results() As Object = Me.Invoke("tsr", New Object() {MarkRequest})
            Return CType(results(0),markReturn)
        End Function
        
        Public Overloads Sub tsrAsync(ByVal MarkRequest As MarkRequest)
            Me.tsrAsync(MarkRequest, Nothing)
        End Sub
        
        Public Overloads Sub tsrAsync(ByVal MarkRequest As MarkRequest, ByVal userState As Object)
            If (Me.tsrOperationCompleted Is Nothing) Then
                Me.tsrOperationCompleted = AddressOf Me.OntsrOperationCompleted
            End If
            Me.InvokeAsync("tsr", New Object() {MarkRequest}, Me.tsrOperationCompleted, userState)
        End Sub
        
        Private Sub OntsrOperationCompleted(ByVal arg As Object)
            If (Not (Me.tsrCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent tsrCompleted(Me, New tsrCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function addpkcs7sign(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SignRequestV2 As signRequestV2, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal detached As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturnV2
            Dim results() As Object = Me.Invoke("addpkcs7sign", New Object() {SignRequestV2, detached})
            Return CType(results(0),signReturnV2)
        End Function
        
        Public Overloads Sub addpkcs7signAsync(ByVal SignRequestV2 As signRequestV2, ByVal detached As Boolean)
            Me.addpkcs7signAsync(SignRequestV2, detached, Nothing)
        End Sub
        
        Public Overloads Sub addpkcs7signAsync(ByVal SignRequestV2 As signRequestV2, ByVal detached As Boolean, ByVal userState As Object)
            If (Me.addpkcs7signOperationCompleted Is Nothing) Then
                Me.addpkcs7signOperationCompleted = AddressOf Me.Onaddpkcs7signOperationCompleted
            End If
            Me.InvokeAsync("addpkcs7sign", New Object() {SignRequestV2, detached}, Me.addpkcs7signOperationCompleted, userState)
        End Sub
        
        Private Sub Onaddpkcs7signOperationCompleted(ByVal arg As Object)
            If (Not (Me.addpkcs7signCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent addpkcs7signCompleted(Me, New addpkcs7signCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pdfsignatureV2(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SignRequestV2 As signRequestV2, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Apparence As pdfSignApparence, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdfprofile As pdfProfile, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal pdfprofileSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal password As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal dict_signed_attributes As dictionarySignedAttributes) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturnV2
            Dim results() As Object = Me.Invoke("pdfsignatureV2", New Object() {SignRequestV2, Apparence, pdfprofile, pdfprofileSpecified, password, dict_signed_attributes})
            Return CType(results(0),signReturnV2)
        End Function
        
        Public Overloads Sub pdfsignatureV2Async(ByVal SignRequestV2 As signRequestV2, ByVal Apparence As pdfSignApparence, ByVal pdfprofile As pdfProfile, ByVal pdfprofileSpecified As Boolean, ByVal password As String, ByVal dict_signed_attributes As dictionarySignedAttributes)
            Me.pdfsignatureV2Async(SignRequestV2, Apparence, pdfprofile, pdfprofileSpecified, password, dict_signed_attributes, Nothing)
        End Sub
        
        Public Overloads Sub pdfsignatureV2Async(ByVal SignRequestV2 As signRequestV2, ByVal Apparence As pdfSignApparence, ByVal pdfprofile As pdfProfile, ByVal pdfprofileSpecified As Boolean, ByVal password As String, ByVal dict_signed_attributes As dictionarySignedAttributes, ByVal userState As Object)
            If (Me.pdfsignatureV2OperationCompleted Is Nothing) Then
                Me.pdfsignatureV2OperationCompleted = AddressOf Me.OnpdfsignatureV2OperationCompleted
            End If
            Me.InvokeAsync("pdfsignatureV2", New Object() {SignRequestV2, Apparence, pdfprofile, pdfprofileSpecified, password, dict_signed_attributes}, Me.pdfsignatureV2OperationCompleted, userState)
        End Sub
        
        Private Sub OnpdfsignatureV2OperationCompleted(ByVal arg As Object)
            If (Not (Me.pdfsignatureV2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pdfsignatureV2Completed(Me, New pdfsignatureV2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pkcs7sign(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SignRequest As signRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturn
            Dim results() As Object = Me.Invoke("pkcs7sign", New Object() {SignRequest})
            Return CType(results(0),signReturn)
        End Function
        
        Public Overloads Sub pkcs7signAsync(ByVal SignRequest As signRequest)
            Me.pkcs7signAsync(SignRequest, Nothing)
        End Sub
        
        Public Overloads Sub pkcs7signAsync(ByVal SignRequest As signRequest, ByVal userState As Object)
            If (Me.pkcs7signOperationCompleted Is Nothing) Then
                Me.pkcs7signOperationCompleted = AddressOf Me.Onpkcs7signOperationCompleted
            End If
            Me.InvokeAsync("pkcs7sign", New Object() {SignRequest}, Me.pkcs7signOperationCompleted, userState)
        End Sub
        
        Private Sub Onpkcs7signOperationCompleted(ByVal arg As Object)
            If (Not (Me.pkcs7signCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pkcs7signCompleted(Me, New pkcs7signCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pdfsignature(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SignRequest As signRequest, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Apparence As pdfSignApparence) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturn
            Dim results() As Object = Me.Invoke("pdfsignature", New Object() {SignRequest, Apparence})
            Return CType(results(0),signReturn)
        End Function
        
        Public Overloads Sub pdfsignatureAsync(ByVal SignRequest As signRequest, ByVal Apparence As pdfSignApparence)
            Me.pdfsignatureAsync(SignRequest, Apparence, Nothing)
        End Sub
        
        Public Overloads Sub pdfsignatureAsync(ByVal SignRequest As signRequest, ByVal Apparence As pdfSignApparence, ByVal userState As Object)
            If (Me.pdfsignatureOperationCompleted Is Nothing) Then
                Me.pdfsignatureOperationCompleted = AddressOf Me.OnpdfsignatureOperationCompleted
            End If
            Me.InvokeAsync("pdfsignature", New Object() {SignRequest, Apparence}, Me.pdfsignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnpdfsignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.pdfsignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pdfsignatureCompleted(Me, New pdfsignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function listprocess(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Identity As auth) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> String()
            Dim results() As Object = Me.Invoke("listprocess", New Object() {Identity})
            Return CType(results(0),String())
        End Function
        
        Public Overloads Sub listprocessAsync(ByVal Identity As auth)
            Me.listprocessAsync(Identity, Nothing)
        End Sub
        
        Public Overloads Sub listprocessAsync(ByVal Identity As auth, ByVal userState As Object)
            If (Me.listprocessOperationCompleted Is Nothing) Then
                Me.listprocessOperationCompleted = AddressOf Me.OnlistprocessOperationCompleted
            End If
            Me.InvokeAsync("listprocess", New Object() {Identity}, Me.listprocessOperationCompleted, userState)
        End Sub
        
        Private Sub OnlistprocessOperationCompleted(ByVal arg As Object)
            If (Not (Me.listprocessCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent listprocessCompleted(Me, New listprocessCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function signhash(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SignHashRequest As signHashRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signHashReturn
            Dim results() As Object = Me.Invoke("signhash", New Object() {SignHashRequest})
            Return CType(results(0),signHashReturn)
        End Function
        
        Public Overloads Sub signhashAsync(ByVal SignHashRequest As signHashRequest)
            Me.signhashAsync(SignHashRequest, Nothing)
        End Sub
        
        Public Overloads Sub signhashAsync(ByVal SignHashRequest As signHashRequest, ByVal userState As Object)
            If (Me.signhashOperationCompleted Is Nothing) Then
                Me.signhashOperationCompleted = AddressOf Me.OnsignhashOperationCompleted
            End If
            Me.InvokeAsync("signhash", New Object() {SignHashRequest}, Me.signhashOperationCompleted, userState)
        End Sub
        
        Private Sub OnsignhashOperationCompleted(ByVal arg As Object)
            If (Not (Me.signhashCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent signhashCompleted(Me, New signhashCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function xmlsignature(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SignRequestV2 As signRequestV2, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal parameter As xmlSignatureParameter) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturnV2
            Dim results() As Object = Me.Invoke("xmlsignature", New Object() {SignRequestV2, parameter})
            Return CType(results(0),signReturnV2)
        End Function
        
        Public Overloads Sub xmlsignatureAsync(ByVal SignRequestV2 As signRequestV2, ByVal parameter As xmlSignatureParameter)
            Me.xmlsignatureAsync(SignRequestV2, parameter, Nothing)
        End Sub
        
        Public Overloads Sub xmlsignatureAsync(ByVal SignRequestV2 As signRequestV2, ByVal parameter As xmlSignatureParameter, ByVal userState As Object)
            If (Me.xmlsignatureOperationCompleted Is Nothing) Then
                Me.xmlsignatureOperationCompleted = AddressOf Me.OnxmlsignatureOperationCompleted
            End If
            Me.InvokeAsync("xmlsignature", New Object() {SignRequestV2, parameter}, Me.xmlsignatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnxmlsignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.xmlsignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent xmlsignatureCompleted(Me, New xmlsignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function opensession(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Identity As auth) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            Dim results() As Object = Me.Invoke("opensession", New Object() {Identity})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub opensessionAsync(ByVal Identity As auth)
            Me.opensessionAsync(Identity, Nothing)
        End Sub
        
        Public Overloads Sub opensessionAsync(ByVal Identity As auth, ByVal userState As Object)
            If (Me.opensessionOperationCompleted Is Nothing) Then
                Me.opensessionOperationCompleted = AddressOf Me.OnopensessionOperationCompleted
            End If
            Me.InvokeAsync("opensession", New Object() {Identity}, Me.opensessionOperationCompleted, userState)
        End Sub
        
        Private Sub OnopensessionOperationCompleted(ByVal arg As Object)
            If (Not (Me.opensessionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent opensessionCompleted(Me, New opensessionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function closesession(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Identity As auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal sessionid As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            Dim results() As Object = Me.Invoke("closesession", New Object() {Identity, sessionid})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub closesessionAsync(ByVal Identity As auth, ByVal sessionid As String)
            Me.closesessionAsync(Identity, sessionid, Nothing)
        End Sub
        
        Public Overloads Sub closesessionAsync(ByVal Identity As auth, ByVal sessionid As String, ByVal userState As Object)
            If (Me.closesessionOperationCompleted Is Nothing) Then
                Me.closesessionOperationCompleted = AddressOf Me.OnclosesessionOperationCompleted
            End If
            Me.InvokeAsync("closesession", New Object() {Identity, sessionid}, Me.closesessionOperationCompleted, userState)
        End Sub
        
        Private Sub OnclosesessionOperationCompleted(ByVal arg As Object)
            If (Not (Me.closesessionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent closesessionCompleted(Me, New closesessionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pkcs7signhash(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal SignRequestV2 As signRequestV2, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal countersignature As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal excludeSigningTime As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturnV2
            Dim results() As Object = Me.Invoke("pkcs7signhash", New Object() {SignRequestV2, countersignature, excludeSigningTime})
            Return CType(results(0),signReturnV2)
        End Function
        
        Public Overloads Sub pkcs7signhashAsync(ByVal SignRequestV2 As signRequestV2, ByVal countersignature As Boolean, ByVal excludeSigningTime As Boolean)
            Me.pkcs7signhashAsync(SignRequestV2, countersignature, excludeSigningTime, Nothing)
        End Sub
        
        Public Overloads Sub pkcs7signhashAsync(ByVal SignRequestV2 As signRequestV2, ByVal countersignature As Boolean, ByVal excludeSigningTime As Boolean, ByVal userState As Object)
            If (Me.pkcs7signhashOperationCompleted Is Nothing) Then
                Me.pkcs7signhashOperationCompleted = AddressOf Me.Onpkcs7signhashOperationCompleted
            End If
            Me.InvokeAsync("pkcs7signhash", New Object() {SignRequestV2, countersignature, excludeSigningTime}, Me.pkcs7signhashOperationCompleted, userState)
        End Sub
        
        Private Sub Onpkcs7signhashOperationCompleted(ByVal arg As Object)
            If (Not (Me.pkcs7signhashCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pkcs7signhashCompleted(Me, New pkcs7signhashCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function listCertAuth(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Identity As applicationAuth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal domain As String, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal username As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> userCertListAuth
            Dim results() As Object = Me.Invoke("listCertAuth", New Object() {Identity, domain, username})
            Return CType(results(0),userCertListAuth)
        End Function
        
        Public Overloads Sub listCertAuthAsync(ByVal Identity As applicationAuth, ByVal domain As String, ByVal username As String)
            Me.listCertAuthAsync(Identity, domain, username, Nothing)
        End Sub
        
        Public Overloads Sub listCertAuthAsync(ByVal Identity As applicationAuth, ByVal domain As String, ByVal username As String, ByVal userState As Object)
            If (Me.listCertAuthOperationCompleted Is Nothing) Then
                Me.listCertAuthOperationCompleted = AddressOf Me.OnlistCertAuthOperationCompleted
            End If
            Me.InvokeAsync("listCertAuth", New Object() {Identity, domain, username}, Me.listCertAuthOperationCompleted, userState)
        End Sub
        
        Private Sub OnlistCertAuthOperationCompleted(ByVal arg As Object)
            If (Not (Me.listCertAuthCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent listCertAuthCompleted(Me, New listCertAuthCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function verifyOtp(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Identity As auth) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> arssReturn
            Dim results() As Object = Me.Invoke("verifyOtp", New Object() {Identity})
            Return CType(results(0),arssReturn)
        End Function
        
        Public Overloads Sub verifyOtpAsync(ByVal Identity As auth)
            Me.verifyOtpAsync(Identity, Nothing)
        End Sub
        
        Public Overloads Sub verifyOtpAsync(ByVal Identity As auth, ByVal userState As Object)
            If (Me.verifyOtpOperationCompleted Is Nothing) Then
                Me.verifyOtpOperationCompleted = AddressOf Me.OnverifyOtpOperationCompleted
            End If
            Me.InvokeAsync("verifyOtp", New Object() {Identity}, Me.verifyOtpOperationCompleted, userState)
        End Sub
        
        Private Sub OnverifyOtpOperationCompleted(ByVal arg As Object)
            If (Not (Me.verifyOtpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent verifyOtpCompleted(Me, New verifyOtpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function sendCredential(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Identity As auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal type As credentialsType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal typeSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> arssReturn
            Dim results() As Object = Me.Invoke("sendCredential", New Object() {Identity, type, typeSpecified})
            Return CType(results(0),arssReturn)
        End Function
        
        Public Overloads Sub sendCredentialAsync(ByVal Identity As auth, ByVal type As credentialsType, ByVal typeSpecified As Boolean)
            Me.sendCredentialAsync(Identity, type, typeSpecified, Nothing)
        End Sub
        
        Public Overloads Sub sendCredentialAsync(ByVal Identity As auth, ByVal type As credentialsType, ByVal typeSpecified As Boolean, ByVal userState As Object)
            If (Me.sendCredentialOperationCompleted Is Nothing) Then
                Me.sendCredentialOperationCompleted = AddressOf Me.OnsendCredentialOperationCompleted
            End If
            Me.InvokeAsync("sendCredential", New Object() {Identity, type, typeSpecified}, Me.sendCredentialOperationCompleted, userState)
        End Sub
        
        Private Sub OnsendCredentialOperationCompleted(ByVal arg As Object)
            If (Not (Me.sendCredentialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent sendCredentialCompleted(Me, New sendCredentialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pkcs7signV2_multiple(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal identity As auth, <System.Xml.Serialization.XmlElementAttribute("SignRequestV2", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal SignRequestV2() As signRequestV2, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal detached As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturnV2Multiple
            Dim results() As Object = Me.Invoke("pkcs7signV2_multiple", New Object() {identity, SignRequestV2, detached})
            Return CType(results(0),signReturnV2Multiple)
        End Function
        
        Public Overloads Sub pkcs7signV2_multipleAsync(ByVal identity As auth, ByVal SignRequestV2() As signRequestV2, ByVal detached As Boolean)
            Me.pkcs7signV2_multipleAsync(identity, SignRequestV2, detached, Nothing)
        End Sub
        
        Public Overloads Sub pkcs7signV2_multipleAsync(ByVal identity As auth, ByVal SignRequestV2() As signRequestV2, ByVal detached As Boolean, ByVal userState As Object)
            If (Me.pkcs7signV2_multipleOperationCompleted Is Nothing) Then
                Me.pkcs7signV2_multipleOperationCompleted = AddressOf Me.Onpkcs7signV2_multipleOperationCompleted
            End If
            Me.InvokeAsync("pkcs7signV2_multiple", New Object() {identity, SignRequestV2, detached}, Me.pkcs7signV2_multipleOperationCompleted, userState)
        End Sub
        
        Private Sub Onpkcs7signV2_multipleOperationCompleted(ByVal arg As Object)
            If (Not (Me.pkcs7signV2_multipleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pkcs7signV2_multipleCompleted(Me, New pkcs7signV2_multipleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pkcs7signhash_multiple(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal identity As auth, <System.Xml.Serialization.XmlElementAttribute("SignRequestV2", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal SignRequestV2() As signRequestV2, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal countersignature As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturnV2Multiple
            Dim results() As Object = Me.Invoke("pkcs7signhash_multiple", New Object() {identity, SignRequestV2, countersignature})
            Return CType(results(0),signReturnV2Multiple)
        End Function
        
        Public Overloads Sub pkcs7signhash_multipleAsync(ByVal identity As auth, ByVal SignRequestV2() As signRequestV2, ByVal countersignature As Boolean)
            Me.pkcs7signhash_multipleAsync(identity, SignRequestV2, countersignature, Nothing)
        End Sub
        
        Public Overloads Sub pkcs7signhash_multipleAsync(ByVal identity As auth, ByVal SignRequestV2() As signRequestV2, ByVal countersignature As Boolean, ByVal userState As Object)
            If (Me.pkcs7signhash_multipleOperationCompleted Is Nothing) Then
                Me.pkcs7signhash_multipleOperationCompleted = AddressOf Me.Onpkcs7signhash_multipleOperationCompleted
            End If
            Me.InvokeAsync("pkcs7signhash_multiple", New Object() {identity, SignRequestV2, countersignature}, Me.pkcs7signhash_multipleOperationCompleted, userState)
        End Sub
        
        Private Sub Onpkcs7signhash_multipleOperationCompleted(ByVal arg As Object)
            If (Not (Me.pkcs7signhash_multipleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pkcs7signhash_multipleCompleted(Me, New pkcs7signhash_multipleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function pdfsignatureV2_multiple(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal identity As auth, <System.Xml.Serialization.XmlElementAttribute("SignRequestV2", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal SignRequestV2() As signRequestV2, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal Apparence As pdfSignApparence, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal pdfprofile As pdfProfile, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal pdfprofileSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal dict_signed_attributes As dictionarySignedAttributes) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturnV2Multiple
            Dim results() As Object = Me.Invoke("pdfsignatureV2_multiple", New Object() {identity, SignRequestV2, Apparence, pdfprofile, pdfprofileSpecified, dict_signed_attributes})
            Return CType(results(0),signReturnV2Multiple)
        End Function
        
        Public Overloads Sub pdfsignatureV2_multipleAsync(ByVal identity As auth, ByVal SignRequestV2() As signRequestV2, ByVal Apparence As pdfSignApparence, ByVal pdfprofile As pdfProfile, ByVal pdfprofileSpecified As Boolean, ByVal dict_signed_attributes As dictionarySignedAttributes)
            Me.pdfsignatureV2_multipleAsync(identity, SignRequestV2, Apparence, pdfprofile, pdfprofileSpecified, dict_signed_attributes, Nothing)
        End Sub
        
        Public Overloads Sub pdfsignatureV2_multipleAsync(ByVal identity As auth, ByVal SignRequestV2() As signRequestV2, ByVal Apparence As pdfSignApparence, ByVal pdfprofile As pdfProfile, ByVal pdfprofileSpecified As Boolean, ByVal dict_signed_attributes As dictionarySignedAttributes, ByVal userState As Object)
            If (Me.pdfsignatureV2_multipleOperationCompleted Is Nothing) Then
                Me.pdfsignatureV2_multipleOperationCompleted = AddressOf Me.OnpdfsignatureV2_multipleOperationCompleted
            End If
            Me.InvokeAsync("pdfsignatureV2_multiple", New Object() {identity, SignRequestV2, Apparence, pdfprofile, pdfprofileSpecified, dict_signed_attributes}, Me.pdfsignatureV2_multipleOperationCompleted, userState)
        End Sub
        
        Private Sub OnpdfsignatureV2_multipleOperationCompleted(ByVal arg As Object)
            If (Not (Me.pdfsignatureV2_multipleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent pdfsignatureV2_multipleCompleted(Me, New pdfsignatureV2_multipleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function xmlsignature_multiple(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal identity As auth, <System.Xml.Serialization.XmlElementAttribute("SignRequestV2", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified, IsNullable:=true)> ByVal SignRequestV2() As signRequestV2, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal parameter As xmlSignatureParameter) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> signReturnV2Multiple
            Dim results() As Object = Me.Invoke("xmlsignature_multiple", New Object() {identity, SignRequestV2, parameter})
            Return CType(results(0),signReturnV2Multiple)
        End Function
        
        Public Overloads Sub xmlsignature_multipleAsync(ByVal identity As auth, ByVal SignRequestV2() As signRequestV2, ByVal parameter As xmlSignatureParameter)
            Me.xmlsignature_multipleAsync(identity, SignRequestV2, parameter, Nothing)
        End Sub
        
        Public Overloads Sub xmlsignature_multipleAsync(ByVal identity As auth, ByVal SignRequestV2() As signRequestV2, ByVal parameter As xmlSignatureParameter, ByVal userState As Object)
            If (Me.xmlsignature_multipleOperationCompleted Is Nothing) Then
                Me.xmlsignature_multipleOperationCompleted = AddressOf Me.Onxmlsignature_multipleOperationCompleted
            End If
            Me.InvokeAsync("xmlsignature_multiple", New Object() {identity, SignRequestV2, parameter}, Me.xmlsignature_multipleOperationCompleted, userState)
        End Sub
        
        Private Sub Onxmlsignature_multipleOperationCompleted(ByVal arg As Object)
            If (Not (Me.xmlsignature_multipleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent xmlsignature_multipleCompleted(Me, New xmlsignature_multipleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function retriveCredential(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal identity As auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal type As credentialsType, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified), System.Xml.Serialization.XmlIgnoreAttribute()> ByVal typeSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> retriveCredentialReturn
            Dim results() As Object = Me.Invoke("retriveCredential", New Object() {identity, type, typeSpecified})
            Return CType(results(0),retriveCredentialReturn)
        End Function
        
        Public Overloads Sub retriveCredentialAsync(ByVal identity As auth, ByVal type As credentialsType, ByVal typeSpecified As Boolean)
            Me.retriveCredentialAsync(identity, type, typeSpecified, Nothing)
        End Sub
        
        Public Overloads Sub retriveCredentialAsync(ByVal identity As auth, ByVal type As credentialsType, ByVal typeSpecified As Boolean, ByVal userState As Object)
            If (Me.retriveCredentialOperationCompleted Is Nothing) Then
                Me.retriveCredentialOperationCompleted = AddressOf Me.OnretriveCredentialOperationCompleted
            End If
            Me.InvokeAsync("retriveCredential", New Object() {identity, type, typeSpecified}, Me.retriveCredentialOperationCompleted, userState)
        End Sub
        
        Private Sub OnretriveCredentialOperationCompleted(ByVal arg As Object)
            If (Not (Me.retriveCredentialCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent retriveCredentialCompleted(Me, New retriveCredentialCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function auth_methods(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal identity As auth) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> authMethodsReturn
            Dim results() As Object = Me.Invoke("auth_methods", New Object() {identity})
            Return CType(results(0),authMethodsReturn)
        End Function
        
        Public Overloads Sub auth_methodsAsync(ByVal identity As auth)
            Me.auth_methodsAsync(identity, Nothing)
        End Sub
        
        Public Overloads Sub auth_methodsAsync(ByVal identity As auth, ByVal userState As Object)
            If (Me.auth_methodsOperationCompleted Is Nothing) Then
                Me.auth_methodsOperationCompleted = AddressOf Me.Onauth_methodsOperationCompleted
            End If
            Me.InvokeAsync("auth_methods", New Object() {identity}, Me.auth_methodsOperationCompleted, userState)
        End Sub
        
        Private Sub Onauth_methodsOperationCompleted(ByVal arg As Object)
            If (Not (Me.auth_methodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent auth_methodsCompleted(Me, New auth_methodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function encryptedEnvelope(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal identity As encryptedEnvelopReq) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> encryptedEnvelopReturn
            Dim results() As Object = Me.Invoke("encryptedEnvelope", New Object() {identity})
            Return CType(results(0),encryptedEnvelopReturn)
        End Function
        
        Public Overloads Sub encryptedEnvelopeAsync(ByVal identity As encryptedEnvelopReq)
            Me.encryptedEnvelopeAsync(identity, Nothing)
        End Sub
        
        Public Overloads Sub encryptedEnvelopeAsync(ByVal identity As encryptedEnvelopReq, ByVal userState As Object)
            If (Me.encryptedEnvelopeOperationCompleted Is Nothing) Then
                Me.encryptedEnvelopeOperationCompleted = AddressOf Me.OnencryptedEnvelopeOperationCompleted
            End If
            Me.InvokeAsync("encryptedEnvelope", New Object() {identity}, Me.encryptedEnvelopeOperationCompleted, userState)
        End Sub
        
        Private Sub OnencryptedEnvelopeOperationCompleted(ByVal arg As Object)
            If (Not (Me.encryptedEnvelopeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent encryptedEnvelopeCompleted(Me, New encryptedEnvelopeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function test_otp(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal test_credential As testCredential) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> gwReturn
            Dim results() As Object = Me.Invoke("test_otp", New Object() {test_credential})
            Return CType(results(0),gwReturn)
        End Function
        
        Public Overloads Sub test_otpAsync(ByVal test_credential As testCredential)
            Me.test_otpAsync(test_credential, Nothing)
        End Sub
        
        Public Overloads Sub test_otpAsync(ByVal test_credential As testCredential, ByVal userState As Object)
            If (Me.test_otpOperationCompleted Is Nothing) Then
                Me.test_otpOperationCompleted = AddressOf Me.Ontest_otpOperationCompleted
            End If
            Me.InvokeAsync("test_otp", New Object() {test_credential}, Me.test_otpOperationCompleted, userState)
        End Sub
        
        Private Sub Ontest_otpOperationCompleted(ByVal arg As Object)
            If (Not (Me.test_otpCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent test_otpCompleted(Me, New test_otpCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function credentials_query(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal credential_query As credentialListQuery) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> credentialListReturn
            Dim results() As Object = Me.Invoke("credentials_query", New Object() {credential_query})
            Return CType(results(0),credentialListReturn)
        End Function
        
        Public Overloads Sub credentials_queryAsync(ByVal credential_query As credentialListQuery)
            Me.credentials_queryAsync(credential_query, Nothing)
        End Sub
        
        Public Overloads Sub credentials_queryAsync(ByVal credential_query As credentialListQuery, ByVal userState As Object)
            If (Me.credentials_queryOperationCompleted Is Nothing) Then
                Me.credentials_queryOperationCompleted = AddressOf Me.Oncredentials_queryOperationCompleted
            End If
            Me.InvokeAsync("credentials_query", New Object() {credential_query}, Me.credentials_queryOperationCompleted, userState)
        End Sub
        
        Private Sub Oncredentials_queryOperationCompleted(ByVal arg As Object)
            If (Not (Me.credentials_queryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent credentials_queryCompleted(Me, New credentials_queryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function change_password(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal identity As auth, <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal newPassword As String) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> gwReturn
            Dim results() As Object = Me.Invoke("change_password", New Object() {identity, newPassword})
            Return CType(results(0),gwReturn)
        End Function
        
        Public Overloads Sub change_passwordAsync(ByVal identity As auth, ByVal newPassword As String)
            Me.change_passwordAsync(identity, newPassword, Nothing)
        End Sub
        
        Public Overloads Sub change_passwordAsync(ByVal identity As auth, ByVal newPassword As String, ByVal userState As Object)
            If (Me.change_passwordOperationCompleted Is Nothing) Then
                Me.change_passwordOperationCompleted = AddressOf Me.Onchange_passwordOperationCompleted
            End If
            Me.InvokeAsync("change_password", New Object() {identity, newPassword}, Me.change_passwordOperationCompleted, userState)
        End Sub
        
        Private Sub Onchange_passwordOperationCompleted(ByVal arg As Object)
            If (Not (Me.change_passwordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent change_passwordCompleted(Me, New change_passwordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getVersion() As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> String
            Dim results() As Object = Me.Invoke("getVersion", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub getVersionAsync()
            Me.getVersionAsync(Nothing)
        End Sub
        
        Public Overloads Sub getVersionAsync(ByVal userState As Object)
            If (Me.getVersionOperationCompleted Is Nothing) Then
                Me.getVersionOperationCompleted = AddressOf Me.OngetVersionOperationCompleted
            End If
            Me.InvokeAsync("getVersion", New Object(-1) {}, Me.getVersionOperationCompleted, userState)
        End Sub
        
        Private Sub OngetVersionOperationCompleted(ByVal arg As Object)
            If (Not (Me.getVersionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getVersionCompleted(Me, New getVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", RequestNamespace:="http://arubasignservice.arubapec.it/", ResponseNamespace:="http://arubasignservice.arubapec.it/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function verify(<System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> ByVal request As verifyRequest) As <System.Xml.Serialization.XmlElementAttribute("return", Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)> verifyReturn
            Dim results() As Object = Me.Invoke("verify", New Object() {request})
            Return CType(results(0),verifyReturn)
        End Function
        
        Public Overloads Sub verifyAsync(ByVal request As verifyRequest)
            Me.verifyAsync(request, Nothing)
        End Sub
        
        Public Overloads Sub verifyAsync(ByVal request As verifyRequest, ByVal userState As Object)
            If (Me.verifyOperationCompleted Is Nothing) Then
                Me.verifyOperationCompleted = AddressOf Me.OnverifyOperationCompleted
            End If
            Me.InvokeAsync("verify", New Object() {request}, Me.verifyOperationCompleted, userState)
        End Sub
        
        Private Sub OnverifyOperationCompleted(ByVal arg As Object)
            If (Not (Me.verifyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent verifyCompleted(Me, New verifyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            Dim wsUri As System.Uri = New System.Uri(url)
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
