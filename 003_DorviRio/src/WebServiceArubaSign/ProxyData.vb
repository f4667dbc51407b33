Namespace WebServiceArubaSign

    ' Data classes that the proxy's operations name and the other three proxy files lack. Only
    ' auth carries fields: the signing and session calls fill it. The rest travel through
    ' operations no job calls and are kept as bare types of the service namespace.

    ''' <summary>
    ''' Credentials sent with every call: user and password, the OTP (empty inside a session),
    ''' the HSM type and the OTP authentication domain.
    ''' </summary>
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class auth
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property otpPwd As String
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property typeHSM As String
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property typeOtpAuth As String
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property user As String
        <System.Xml.Serialization.XmlElementAttribute(Form:=System.Xml.Schema.XmlSchemaForm.Unqualified)>
        Public Property userPWD As String
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class signReturnV2Multiple
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class gwReturn
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class verifyRequest
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class verifyReturn
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class testCredential
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class encryptedEnvelopReq
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class encryptedEnvelopReturn
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class credentialListQuery
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class credentialListReturn
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class applicationAuth
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class retriveCredentialReturn
    End Class

    <System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>
    Public Class authMethodsReturn
    End Class

End Namespace
