' Declares the fixed data layouts passed to native code for certificate fields, time-stamp server
' settings, signing options, PDF signature placement, names and addresses, and document records.
' Every structure uses sequential layout with the ANSI character set, so fields reach unmanaged
' memory in declaration order and each String field is marshaled as a pointer to a single-byte,
' null-terminated string. These types hold no behavior. Callers fill them and hand them to
' marshaling, so field order and field types are the contract with the native side and must not be
' reordered or retyped.
Imports System.Runtime.InteropServices

Namespace ElmeniaLibrary

    ''' <summary>
    ''' Values run consecutively from 1. VERSION is 1, SERIAL_NUMBER is 2, and so on up to
    ''' EXTENSION_ITEM at 12; for example, ISSUER_ITEM is 5 and NOT_AFTER is 7. Inserting a member
    ''' in the middle shifts every later value and changes what native code receives.
    ''' </summary>
    Public Enum TALTETEC_CERTIFICATEINFO_PARAM_TYPE
        DMT_CER_CER_VERSION = 1
        DMT_CER_CER_SERIAL_NUMBER
        DMT_CER_CER_SIGN_ALGORITHM
        DMT_CER_CER_ISSUER_N_ITEMS
        DMT_CER_CER_ISSUER_ITEM
        DMT_CER_CER_NOT_BEFORE
        DMT_CER_CER_NOT_AFTER
        DMT_CER_CER_SUBJECT_N_ITEMS
        DMT_CER_CER_SUBJECT_ITEM
        DMT_CER_CER_SUB_PUBLIC_KEY
        DMT_CER_CER_EXTENSION_N_ITEMS
        DMT_CER_CER_EXTENSION_ITEM
    End Enum

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure CERTIFICATE_SUBJECT
        Public szCommonName As String
        Public szLocalityName As String
        Public szOrganizationName As String
        Public szOrganizationaleUnitName As String
        Public szEmailAddress As String
        Public szCountryName As String
        Public szStateName As String
        Public szStreetAddress As String
        Public szTitle As String
        Public szGivenName As String
        Public szInitials As String
        Public szSurName As String
        Public szDomainComponent As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure DATI_SERVER_TIMESTAMP
        Public TipoServerTimeStamp As TIPO_SERVER_TIMESTAMP
        Public szAlgHash As String
        Public szHttpServerUrl As String
        Public szUsername As String
        Public szPassword As String
        Public szCertificateFile As String
        Public szCertificatePassword As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure DATI_TRASMISSIONE
        Public SoggettoObbligatoTrasmissione As String
        ''' <summary>
        ''' This is carried as a raw pointer-sized value, so the marshaler neither converts nor
        ''' frees what it points to. Whoever sets it owns that memory and must keep it valid for as
        ''' long as the native side uses it.
        ''' </summary>
        Public pIntermediarioTrasmissione As IntPtr
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure DATI_FORNITURA
        Public CodiceFornitura As String
        Public PeriodoImposta As Integer
        Public TipoComunicazione As TIPO_COMUNICAZIONE
        Public ProtocolloTelematicoDaSostituire As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure DATI_FIRMA
        ''' <summary>
        ''' In a sequential structure, a Boolean marshals by default as a 4-byte Win32 BOOL, not as
        ''' a single byte.
        ''' </summary>
        Public fSignArchWithCadesAttributes As Boolean
        Public szAlgHash As String
        Public szSmartCardPin As String
        Public fAddDsiTimeRef As Boolean
        Public szSigningTime As String
        Public szSigningTimeFormat As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure DATI_PERSONA_FISICA
        Public Cognome As String
        Public Nome As String
        Public Sesso As TIPO_SESSO
        Public NascitaComune As String
        Public NascitaProvincia As String
        Public NascitaData As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure DATI_SEDE_LEGALE
        Public SedeLegaleComune As String
        Public SedeLegaleProvincia As String
        Public SedeLegaleVia As String
        Public SedeLegaleNumeroCivico As String
        Public SedeLegaleCap As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure DATI_ANAGRAFICI
        Public CodiceFiscale As String
        Public PersonaFisicaDenominazione As PERSONA_FISICA_DENOMINAZIONE
        ''' <summary>
        ''' A nested structure is laid out inline, so the five string pointers of DATI_SEDE_LEGALE
        ''' are embedded after the earlier fields rather than reached through a pointer.
        ''' </summary>
        Public DatiSedeLegale As DATI_SEDE_LEGALE
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure ARCHIVIO_INFORMATICO
        Public LuogoConservazioneComune As String
        Public LuogoConservazioneProvincia As String
        Public LuogoConservazioneVia As String
        Public LuogoConservazioneNumeroCivico As String
        Public LuogoConservazioneCap As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure DATI_PDF_SIGNATURE
        Public dwSignatureRectangle_X0 As Integer
        Public dwSignatureRectangle_Y0 As Integer
        Public dwSignatureRectangle_X1 As Integer
        Public dwSignatureRectangle_Y1 As Integer
        Public dwSignaturePage As Integer
        Public szSignatureReason As String
        Public szSignatureLocation As String
        Public szSignatureFieldName As String
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure DATE_TIME
        ''' <summary>
        ''' With the ANSI character set each Char becomes one byte, so Data and Time each occupy
        ''' exactly 16 inline bytes, 32 bytes in all. An embedded array whose length differs from
        ''' SizeConst is rejected when the structure is marshaled.
        ''' </summary>
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)>
        Public Data() As Char
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)>
        Public Time() As Char
    End Structure

    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Ansi)>
    Public Structure ARCHSOST_DOCUMENTO
        Public TipoDocumento As TIPO_DOCUMENTO
        Public FileNameDocumento As String
        Public DataDocumento As String
        Public Descrizione As String
        Public CompanyName As String
        Public Surname As String
        Public Name As String
        Public CodiceFiscale As String
        Public PartitaIva As String
        Public NrDoc As String
        Public irecordid As Integer
        Public cdFilename As String
        Public AdditionalNote As String
    End Structure

End Namespace
