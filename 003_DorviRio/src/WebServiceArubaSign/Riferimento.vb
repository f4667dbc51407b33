Option Strict On
Option Explicit On

Namespace WebServiceArubaSign

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub addpkcs7signCompletedEventHandler(ByVal sender As Object, ByVal e As addpkcs7signCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub auth_methodsCompletedEventHandler(ByVal sender As Object, ByVal e As auth_methodsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Enum canonicalizedType

        '''<remarks/>
        ALGO_ID_C14N11_OMIT_COMMENTS

        '''<remarks/>
        ALGO_ID_C14N11_WITH_COMMENTS
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub change_passwordCompletedEventHandler(ByVal sender As Object, ByVal e As change_passwordCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub closesessionCompletedEventHandler(ByVal sender As Object, ByVal e As closesessionCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Enum credentialsType

        '''<remarks/>
        SMS

        '''<remarks/>
        ARUBACALL

        '''<remarks/>
        CNS2

        '''<remarks/>
        PAPERTOKEN
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub credentials_queryCompletedEventHandler(ByVal sender As Object, ByVal e As credentials_queryCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Enum documentType

        '''<remarks/>
        PKCS7

        '''<remarks/>
        PDF

        '''<remarks/>
        XML

        '''<remarks/>
        TSD
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub encryptedEnvelopeCompletedEventHandler(ByVal sender As Object, ByVal e As encryptedEnvelopeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Enum encryptionAlgorithm

        '''<remarks/>
        DES_EDE3_CBC

        '''<remarks/>
        RC2_CBC

        '''<remarks/>
        IDEA_CBC

        '''<remarks/>
        CAST5_CBC

        '''<remarks/>
        AES128_CBC

        '''<remarks/>
        AES192_CBC

        '''<remarks/>
        AES256_CBC

        '''<remarks/>
        CAMELLIA128_CBC

        '''<remarks/>
        CAMELLIA192_CBC

        '''<remarks/>
        CAMELLIA256_CBC
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub getVersionCompletedEventHandler(ByVal sender As Object, ByVal e As getVersionCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub listCertAuthCompletedEventHandler(ByVal sender As Object, ByVal e As listCertAuthCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub listCertCompletedEventHandler(ByVal sender As Object, ByVal e As listCertCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub listprocessCompletedEventHandler(ByVal sender As Object, ByVal e As listprocessCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub m7mCompletedEventHandler(ByVal sender As Object, ByVal e As m7mCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub opensessionCompletedEventHandler(ByVal sender As Object, ByVal e As opensessionCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Enum pdfProfile

        '''<remarks/>
        BASIC

        '''<remarks/>
        PADESBES

        '''<remarks/>
        PADESLTV
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub pdfsignatureCompletedEventHandler(ByVal sender As Object, ByVal e As pdfsignatureCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub pdfsignatureV2CompletedEventHandler(ByVal sender As Object, ByVal e As pdfsignatureV2CompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub pdfsignatureV2_multipleCompletedEventHandler(ByVal sender As Object, ByVal e As pdfsignatureV2_multipleCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub pingCompletedEventHandler(ByVal sender As Object, ByVal e As pingCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub pkcs7signCompletedEventHandler(ByVal sender As Object, ByVal e As pkcs7signCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub pkcs7signV2CompletedEventHandler(ByVal sender As Object, ByVal e As pkcs7signV2CompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub pkcs7signV2_multipleCompletedEventHandler(ByVal sender As Object, ByVal e As pkcs7signV2_multipleCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub pkcs7signhashCompletedEventHandler(ByVal sender As Object, ByVal e As pkcs7signhashCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub pkcs7signhash_multipleCompletedEventHandler(ByVal sender As Object, ByVal e As pkcs7signhash_multipleCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub retriveCredentialCompletedEventHandler(ByVal sender As Object, ByVal e As retriveCredentialCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub sendCredentialCompletedEventHandler(ByVal sender As Object, ByVal e As sendCredentialCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub signhashCompletedEventHandler(ByVal sender As Object, ByVal e As signhashCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub test_otpCompletedEventHandler(ByVal sender As Object, ByVal e As test_otpCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Enum transformType

        '''<remarks/>
        CANONICAL_WITH_COMMENT

        '''<remarks/>
        CANONICAL_OMIT_COMMENT

        '''<remarks/>
        BASE64

        '''<remarks/>
        XPATH2_INTERSECT

        '''<remarks/>
        XPATH2_SUBTRACT

        '''<remarks/>
        XPATH2_UNION

        '''<remarks/>
        XSLT
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub tsdCompletedEventHandler(ByVal sender As Object, ByVal e As tsdCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub tsrCompletedEventHandler(ByVal sender As Object, ByVal e As tsrCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Enum typeTransport

        '''<remarks/>
        BYNARYNET

        '''<remarks/>
        FILENAME

        '''<remarks/>
        DIRECTORYNAME

        '''<remarks/>
        STREAM
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub verifyCompletedEventHandler(ByVal sender As Object, ByVal e As verifyCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub verifyOtpCompletedEventHandler(ByVal sender As Object, ByVal e As verifyOtpCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3752.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://arubasignservice.arubapec.it/")>  _
    Public Enum xmlSignatureType

        '''<remarks/>
        XMLENVELOPED

        '''<remarks/>
        XMLENVELOPING

        '''<remarks/>
        XMLDETACHED_INTERNAL
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub xmlsignatureCompletedEventHandler(ByVal sender As Object, ByVal e As xmlsignatureCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3752.0")>  _
    Public Delegate Sub xmlsignature_multipleCompletedEventHandler(ByVal sender As Object, ByVal e As xmlsignature_multipleCompletedEventArgs)

End Namespace
