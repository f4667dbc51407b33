Namespace ElmeniaLibrary

#Region "Strutture Pubbliche di ElmeniaLibrary"
#Region "Struttura Base64 Blob"
    ''' <summary>
    ''' cbData is a count kept next to pbData. pbData has no MarshalAs, so when marshalled it takes
    ''' the default for a string field in a structure with the ANSI character set, which is a narrow
    ''' character pointer. DMT_WINFO_DER_BLOB forces LPWStr instead. DMT_OID_NAME_VALUE uses this
    ''' narrow form only for Oid, whose text is limited to the characters listed in its remarks.
    ''' Name and Value use the wide form and can carry characters the ANSI code page cannot
    ''' represent. Swapping the two blob types changes the pointer width the receiving side gets.
    ''' </summary>
    Public Structure DMT_INFO_DER_BLOB
        ''' <summary>
        ''' Identifica il numero di byte del datablob
        ''' </summary>
        Public cbData As Int32
        ''' <summary>
        ''' Identifica il datablob risultato dell'estrazione
        ''' </summary>
        Public pbData As String
    End Structure

    ' DMT_WINFO_DER_BLOB Struttura Datablob con stringa interenzionale
    Public Structure DMT_WINFO_DER_BLOB
        ''' <summary>
        ''' Identifica il numero di byte del datablob
        ''' </summary>
        Public cbData As Int32
        ''' <summary>
        ''' Identifica il datablob risultato dell'estrazione
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPWStr)> Public pbData As String
    End Structure
#End Region
#Region "Struttura OidName"
    ''' <summary>
    ''' OID_NAME_VALUE Struttura di identificazione della struttura Oid e del suo valore
    ''' </summary>
    Public Structure OID_NAME_VALUE
        ''' <summary>
        ''' Identifica il tipo di oid corrispondente al parametro
        ''' </summary>
        ''' <remarks>La stringa può essere formata da a-z A-Z . -</remarks>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=256)>
        Public Oid() As Char

        ''' <summary>
        ''' Identifica il Nome corrispondente al parametro relativo all'oid
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=256)>
        Public Name() As Char

        ''' <summary>
        ''' Identifica il Valore corrispondente al parametro relativo all'oid
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=1024)>
        Public Value() As Char
    End Structure


    ''' <summary>
    ''' DMT_OID_NAME_VALUE Struttura di identificazione della struttura Oid e del suo valore
    ''' </summary>
    Public Structure DMT_OID_NAME_VALUE
        ''' <summary>
        ''' Identifica il tipo di oid corrispondente al parametro
        ''' </summary>
        ''' <remarks>La stringa può essere formata da a-z A-Z . -</remarks>
        Public Oid As DMT_INFO_DER_BLOB


        ''' <summary>
        ''' Identifica il Nome corrispondente al parametro relativo all'oid
        ''' </summary>
        Public Name As DMT_WINFO_DER_BLOB

        ''' <summary>
        ''' Identifica il Valore corrispondente al parametro relativo all'oid
        ''' </summary>
        Public Value As DMT_WINFO_DER_BLOB
    End Structure

#End Region
#Region "Strutture Certificate del Signer e Timestamp"
    ''' <summary>
    '''Struttura di identificazione delle informazioni del firmatario e del relativo certificato
    ''' </summary>
    Public Structure TALTETEC_SIGNED_INFO
        ''' <summary>
        ''' Field order is part of the layout. With sequential layout, CertificateInfo comes first
        ''' here, while TALTETEC_TIMESTAMP puts SignerInfo before CertificateInfo. Reordering either
        ''' structure, including to make the two match, moves every byte that follows for any code
        ''' that reads the marshalled block by offset.
        ''' </summary>
        Public CertificateInfo As TALTETEC_CERTIFICATE_INFO
        ''' <summary>
        ''' SignerInfo alone takes 8 + 256 + 16 × 1536 + 1536 + 1536 + 16 × 1536 = 52,488
        ''' characters. That is the Version, Issuer, SerialNumber, HashAlgorithm,
        ''' HashEncryptionAlgorithm and AuthAttrs buffers in that order.
        ''' </summary>
        Public SignerInfo As TALTETEC_SIGNER_INFO
    End Structure

    ''' <summary>
    ''' Each ByValArray field is an inline buffer of fixed length, so the marshalled layout of this
    ''' structure is set by the SizeConst values and by the field order. The structure uses the
    ''' default ANSI character set, so each Char in those buffers marshals as one byte. One
    ''' OID_NAME_VALUE takes 256 + 256 + 1024 = 1536 characters, so each 16-entry list here (Issuer,
    ''' Subject, Extensions) takes 16 × 1536 = 24,576. The whole structure is 8 + 256 + 1536 + 3 ×
    ''' 24,576 + 1536 = 77,064 characters, plus the two DATE_TIME fields. Each list holds at most 16
    ''' entries, and no text can be longer than its buffer, for example a serial number over 256
    ''' characters. Before marshalling, each array must be allocated at its declared length, because
    ''' a shorter array makes marshalling fail.
    ''' </summary>
    Public Structure TALTETEC_CERTIFICATE_INFO
        ''' <summary>
        ''' Identifica la versione del certificato X509 della marcatura temporale
        ''' </summary>
        ''' <remarks>La stringa può essere formata massimo da 8 carrateri</remarks>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public Version() As Char

        ''' <summary>
        ''' Identifica il seriale del Certificate del firmatario della marcatura temporale
        ''' </summary>
        ''' <remarks>La stringa può essere formata massimo da 256 carrateri</remarks>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=256)>
        Public SerialNumber() As Char


        ''' <summary>
        ''' Identifica l'oid dell'algoritmo e il nome dell'algoritmo utlizzato dall'entità che rilascia il Certificate del firmatario della marcatura temporale
        ''' </summary>
        Public SignatureAlgorithm As OID_NAME_VALUE

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle informazioni dell'entità che ha rilasciato il Certificate del firmatario della marcatura temporale
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=16)>
        Public Issuer() As OID_NAME_VALUE

        ''' <summary>
        ''' Identifica la data di inizio per l'utilizzo del Certificate del firmatario
        ''' </summary>
        Public NotBefore As DATE_TIME

        ''' <summary>
        ''' Identifica la data di scadenza del Certificate del firmatario
        ''' </summary>
        Public NotAfter As DATE_TIME


        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle informazioni dei dati del firmatario del Certificate della marcatura temporale
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=16)>
        Public Subject() As OID_NAME_VALUE

        ''' <summary>
        ''' Identifica l'impronta della chiave pubblica del firmatario del Certificate della marcatura temporale
        ''' </summary>
        Public SubjectPublicKeyInfo As OID_NAME_VALUE

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle estensioni contenute nel Certificate del firmatario della marcatura temporale
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=16)>
        Public Extensions() As OID_NAME_VALUE
    End Structure

#End Region

#Region "Struttura TimeStamp"
    ''' <summary>
    '''Struttura di identificazione della marcatura temporale
    ''' </summary>
    Public Structure TALTETEC_TIMESTAMP
        ''' <summary>
        ''' Identifica lo stato del PKI elaborato
        ''' </summary>
        ''' <remarks>La stringa può essere formata massimo da 8 carrateri e può essere interpretata come stringa o come intero.
        ''' I valori possibili sono:
        ''' <list type="bullet">   
        ''' <item>0 : Esito positivo (una marcatura temporale è presente)</item>
        ''' <item>1 : Esito positivo della richiesta con modifiche aggiuntive all'interno della imprint</item>
        ''' <item>2 : Esito negativo di sintassi della richiesta (no marcatura temporale)</item>
        ''' <item>3 : Esito negativo per contenuto non valido della richiesta (no marcatura temporale)</item>
        ''' <item>5 : Esito negativo per algoritmo di hash non supportato (no marcatura temporale)</item>
        ''' </list>
        ''' </remarks>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public PKIStatus() As Char

        ''' <summary>
        ''' Identifica la versione della marcatura temporale
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public CMSVersion() As Char

        ''' <summary>
        ''' Identifica il tipo di contenuto del pacchetto marcato
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=256)>
        Public ContentType() As Char


        ''' <summary>
        '''Informazione dettagliate sulla marcatura temporale
        ''' </summary>
        Public TSTInfo As TALTETEC_TST_INFO

        ''' <summary>
        ''' Identifica l'insieme dei certificati della marcatura temporale
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public CertificateSet() As Char

        ''' <summary>
        ''' Identifica le informazioni relative alla revoca del certificato utilizzato per la marcatura
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public RevocationInfoChoices() As Char

        ''' <summary>
        ''' Identifica le informazioni relative al firmatario del messaggio
        ''' </summary>
        Public SignerInfo As TALTETEC_SIGNER_INFO

        ''' <summary>
        ''' Identifica le informazioni relative al Certificate firmatario del messaggio
        ''' </summary>
        Public CertificateInfo As TALTETEC_CERTIFICATE_INFO
    End Structure

    ''' <summary>
    ''' Struttura relativa ai dati del firmatario 
    ''' </summary>
    Public Structure TALTETEC_SIGNER_INFO

        ''' <summary>
        ''' Identifica la versione della marcatura temporale
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public Version() As Char

        ''' <summary>
        ''' Identifica le informazioni relative all'ente firmatario del messaggio di marcatura
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=16)>
        Public Issuer() As OID_NAME_VALUE


        ''' <summary>
        ''' Identifica il seriale del firmatario della marcatura temporale
        ''' </summary>
        ''' <remarks>La stringa può essere formata massimo da 256 carrateri</remarks>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=256)>
        Public SerialNumber() As Char

        ''' <summary>
        ''' Identifica l'algoritmo utilizzato per l'hash del messaggio relativo alla marcatura temporale
        ''' </summary>
        Public HashAlgorithm As OID_NAME_VALUE

        ''' <summary>
        ''' Identifica l'algoritmo utilizzato per la cifratura del hash del messaggio relativo alla marcatura temporale
        ''' </summary>
        Public HashEncryptionAlgorithm As OID_NAME_VALUE

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative agli attributi di autenticazione utilizzati
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=16)>
        Public AuthAttrs() As OID_NAME_VALUE
    End Structure

    ''' <summary>
    ''' Struttura relativa ai dettaglio della marcatura temporale
    ''' </summary>
    Public Structure TALTETEC_TST_INFO

        ''' <summary>
        ''' Identifica la versione della marcatura temporale
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public Version() As Char

        ''' <summary>
        ''' Identifica la politica di timestempo utilizzata per la marcatura
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=256)>
        Public TSAPolicyId() As Char


        ''' <summary>
        ''' Identifica l'algoritmo utilizzato per l'hash del messaggio relativo alla marcatura temporale
        ''' </summary>
        Public HashAlgorithm As OID_NAME_VALUE

        ''' <summary>
        ''' Identifica l'hash del messaggio marcato
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=256)>
        Public HashValue() As Char

        ''' <summary>
        ''' Identifica il numero seriale della marcatura temporale rilasciata per il relativo messaggio
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=256)>
        Public SerialNumber() As Char

        ''' <summary>
        ''' Identifica la data, nel formato GeneralizedTime relativa all'emissione della marcatura temporale
        ''' </summary>
        Public GeneralizedTime As DATE_TIME

        ''' <summary>
        ''' Identifica l'approssimazione con cui è stato calcolato il tempo di firma
        ''' </summary>
        ''' <remarks>Aprrossimazione misurata in secondi,milisecondi e microsecondi</remarks>
        Public Accuracy As TIMESTAMP_ACCURACY

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle informazioni dell'autorità di marcatura temporale
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=16)>
        Public Tsa() As OID_NAME_VALUE
    End Structure

    ''' <summary>
    ''' Struttura relaiva alla approssimazione con cui è stato calcolato il tempo di firma
    '''</summary>
    Public Structure TIMESTAMP_ACCURACY

        ''' <summary>
        ''' Rappresenta l'approssimazione in secondi
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public Seconds() As Char

        ''' <summary>
        ''' Rappresenta le milliseconde come parte dell'approssimazione
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public Milliseconds() As Char


        ''' <summary>
        ''' Rappresenta le millisecondi doppo le parte iniziali dovute all'approssimazione
        ''' </summary>
        <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.ByValArray, SizeConst:=8)>
        Public Microseconds() As Char
    End Structure

    ''' <summary>
    ''' Struttura relaiva alla approssimazione con cui è stato calcolato il tempo di firma, in formato datablob
    '''</summary>
    Public Structure DMT_TIMESTAMP_ACCURACY

        ''' <summary>
        ''' Rappresenta l'approssimazione in secondi
        ''' </summary>
        Public Seconds As DMT_INFO_DER_BLOB

        ''' <summary>
        ''' Rappresenta le milliseconde come parte dell'approssimazione
        ''' </summary>
        Public Milliseconds As DMT_INFO_DER_BLOB

        ''' <summary>
        ''' Rappresenta le microseconde come parte dell'approssimazione
        ''' </summary>
        Public Microseconds As DMT_INFO_DER_BLOB
    End Structure
#End Region

#Region "Strutture per trattamento dati Contabilità"
    ''' <summary>
    ''' Struttura relativa alla persona fisica e alla sua denominazione
    ''' </summary>
    Public Structure PERSONA_FISICA_DENOMINAZIONE
        ''' <summary>
        ''' Identifica I dati della persona fisica
        ''' </summary>
        Public DatiPersonaFisica As DATI_PERSONA_FISICA
        ''' <summary>
        ''' Identifica La denominazione della persona fisica
        ''' </summary>
        Public Denominazione As String
    End Structure

    ''' <summary>
    ''' Struttura per relativa al titolare dell’attività
    ''' </summary>
    Public Structure TITOLARE_CONTABILITA

        ''' <summary>
        ''' Identifica I dati Anagrafici del titolare della contabilita
        ''' </summary>
        Public DatiAnagrafici As DATI_ANAGRAFICI

        ''' <summary>
        ''' Identifica Stringa di un carattere, conforme ai formati ammessi
        ''' </summary>
        Public FatturazioneElettronica As String
    End Structure

    ''' <summary>
    ''' Struttura relativa all'intermediario della trasmissione
    ''' </summary>
    Public Structure INTERMEDIARIO_TRASMISSIONE
        ''' <summary>
        ''' Identifica Il codice fiscale dell’intermediario che ha effettuato la trasmissione
        ''' </summary>
        Public CodiceFiscale As String
        ''' <summary>
        '''  Identifica Numero identificativo dell’iscrizione all’Albo CAF
        ''' </summary>
        Public NumIscrizioneAlboCaf As Int32
        ''' <summary>
        ''' Identifica (valori ammessi: 0, 1, 2, 3) 
        ''' </summary>
        Public ImpegnoTrasmissione As Int32
        ''' <summary>
        ''' Identifica Data dell’impegno alla presentazione in via telematica
        ''' </summary>
        Public DataImpegno As String
    End Structure
#End Region

#Region "Enumerazioni Firme e Timestamp"
    ''' <summary>
    ''' Enumeratore per identificare il tipo di parametro da estrarre in ambito di timestamp
    ''' Tutte le informazioni Certoficate Signer e Certificate
    ''' </summary>
    Public Enum TALTETEC_TIMESTAMP_PARAM_TYPE

        ''' <summary>
        '''  Identifica lo stato del PKI elaborato
        ''' </summary>
        ''' <remarks>I valori possibili sono:
        ''' <list type="bullet">   
        ''' <item>0 : Esito positivo (una marcatura temporale è presente)</item>
        ''' <item>1 : Esito positivo della richiesta con modifiche aggiuntive all'interno della imprint</item>
        ''' <item>2 : Esito negativo di sintassi della richiesta (no marcatura temporale)</item>
        ''' <item>3 : Esito negativo per contenuto non valido della richiesta (no marcatura temporale)</item>
        ''' <item>5 : Esito negativo per algoritmo di hash non supportato (no marcatura temporale)</item>
        ''' </list>
        ''' </remarks>
        DMT_TS_PKI_STATUS = 1

        ''' <summary>
        ''' Identifica la versione della marcatura temporale
        ''' </summary>
        DMT_TS_CMS_VERSION

        ''' <summary>
        ''' Identifica il tipo di contenuto del pacchetto marcato
        ''' </summary>
        DMT_TS_CONTENT_TYPE

        ''' <summary>
        ''' Identifica la versione della marcatura temporale
        ''' </summary>
        DMT_TS_TST_VERSION

        ''' <summary>
        ''' Identifica la politica di timestempo utilizzata per la marcatura
        ''' </summary>
        DMT_TS_TST_POLICY

        ''' <summary>
        ''' Identifica l'algoritmo utilizzato per l'hash del messaggio relativo alla marcatura temporale
        ''' </summary>
        DMT_TS_TST_HASH_ALGORITHM

        ''' <summary>
        ''' Identifica l'hash del messaggio marcato
        ''' </summary>
        DMT_TS_TST_HASH_VALUE

        ''' <summary>
        ''' Identifica il numero seriale della marcatura temporale rilasciata per il relativo messaggio
        ''' </summary>
        DMT_TS_TST_SERIAL_NUMBER

        ''' <summary>
        ''' Identifica la data, nel formato GeneralizedTime relativa all'emissione della marcatura temporale
        ''' </summary>
        ''' <remarks>Garantisce che il timestamp prodotto sia successivo al tempo in cui è stato inserito nella struttura con DMT_SetTimestampParam</remarks>
        DMT_TS_TST_GEN_TIME

        ''' <summary>
        ''' Identifica l'approssimazione con cui è stato calcolato il tempo di firma
        ''' </summary>
        ''' <remarks>Aprrossimazione misurata in secondi,milisecondi e microsecondi</remarks>
        DMT_TS_TST_ACCURANCY

        ''' <summary>
        ''' Identifica il numero di elementi del numero di elementi che identificano l'autorità di marcatura temporale
        ''' </summary>
        DMT_TS_TST_TSA_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle informazioni dell'autorità di marcatura temporale
        ''' </summary>
        DMT_TS_TST_TSA_ITEM

        ''' <summary>
        ''' Identifica l'insieme dei certificati della marcatura temporale
        ''' </summary>
        DMT_TS_CERTIFICATE_SET

        ''' <summary>
        ''' Identifica le informazioni relative alla revoca del certificato utilizzato per la marcatura
        ''' </summary>
        DMT_TS_REVOCATION_INFO_CHOICES

        ''' <summary>
        ''' Identifica la versione della marcatura temporale
        ''' </summary>
        DMT_TS_SIG_VERSION

        ''' <summary>
        ''' Identifica il numero di elementi relativi all'ente firmatario del messaggio di marcatura
        ''' </summary>
        DMT_TS_SIG_ISSUER_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle informazioni dell'ente firmatario del messaggio di marcatura
        ''' </summary>
        DMT_TS_SIG_ISSUER_ITEM

        ''' <summary>
        ''' Identifica il seriale del firmatario della marcatura temporale
        ''' </summary>
        DMT_TS_SIG_SERIAL_NUMBER

        ''' <summary>
        ''' Identifica l'algoritmo utilizzato per l'hash del messaggio relativo alla marcatura temporale
        ''' </summary>
        DMT_TS_SIG_HASH_ALGORITHM

        ''' <summary>
        ''' Identifica l'algoritmo utilizzato per la cifratura del hash del messaggio relativo alla marcatura temporale
        ''' </summary>
        DMT_TS_SIG_HASH_ENC_ALGORITHM

        ''' <summary>
        ''' Identifica il numero di elementi degli attributi di autenticazione utilizzati
        ''' </summary>
        DMT_TS_SIG_AUTH_ATTR_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative agli attributi di autenticazione utilizzati
        ''' </summary>
        DMT_TS_SIG_AUTH_ATTR_ITEM

        ''' <summary>
        ''' Identifica la versione del Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_TS_CER_VERSION

        ''' <summary>
        ''' Identifica il seriale del Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_TS_CER_SERIAL_NUMBER

        ''' <summary>
        ''' Identifica l'oid dell'algoritmo e il nome dell'algoritmo utlizzato dall'entità che rilascia il Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_TS_CER_SIGN_ALGORITHM

        ''' <summary>
        ''' Identifica il numero di elementi relative alle informazioni dell'entità che ha rilasciato il Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_TS_CER_ISSUER_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle informazioni dell'entità che ha rilasciato il Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_TS_CER_ISSUER_ITEM

        ''' <summary>
        ''' Identifica la data di inizio per l'utilizzo del Certificate del firmatario
        ''' </summary>
        DMT_TS_CER_NOT_BEFORE

        ''' <summary>
        ''' Identifica la data di scadenza del Certificate del firmatario
        ''' </summary>
        DMT_TS_CER_NOT_AFTER

        ''' <summary>
        ''' Identifica il numero di elementi delle coppie Oid, Name, Value relative alle informazioni dei dati del firmatario del Certificate della marcatura temporale
        ''' </summary>
        DMT_TS_CER_SUBJECT_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle informazioni dei dati del firmatario del Certificate della marcatura temporale
        ''' </summary>
        DMT_TS_CER_SUBJECT_ITEM

        ''' <summary>
        ''' Identifica le coppie Oid e Name dell'algoritmo di chiave pubblica del Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_TS_CER_SUB_PUBLIC_KEY

        ''' <summary>
        '''  Identifica il numero di elementi delle coppie Oid, Name e Value relative alle estensioni contenute nel Certificate della marcatura temporale
        ''' </summary>
        DMT_TS_CER_EXTENSION_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle estensioni contenute nel Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_TS_CER_EXTENSION_ITEM
    End Enum

    ''' <summary>
    ''' Enumeratore per identificare il tipo di parametro da estrarre nell'ambito del firmatario e del relativo certificate
    ''' Solo le informazioni del Signer e del certificate
    ''' </summary>
    ''' <remarks>Utilizzare la versione specifica per estrazione da marca temporale o firma</remarks>
    Public Enum TALTETEC_SIGNEDINFO_PARAM_TYPE


        ''' <summary>
        ''' Identifica la versione del Certificate del firmatario
        ''' </summary>
        DMT_SIG_CER_VERSION = 1

        ''' <summary>
        ''' Identifica il seriale del Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_SIG_CER_SERIAL_NUMBER

        ''' <summary>
        ''' Identifica l'oid dell'algoritmo e il nome dell'algoritmo utlizzato dall'entità che rilascia il Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_SIG_CER_SIGN_ALGORITHM

        ''' <summary>
        ''' Identifica il numero di elementi relative alle informazioni dell'entità che ha rilasciato il Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_SIG_CER_ISSUER_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle informazioni dell'entità che ha rilasciato il Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_SIG_CER_ISSUER_ITEM

        ''' <summary>
        ''' Identifica la data di inizio per l'utilizzo del Certificate del firmatario
        ''' </summary>
        DMT_SIG_CER_NOT_BEFORE

        ''' <summary>
        ''' Identifica la data di scadenza del Certificate del firmatario
        ''' </summary>
        DMT_SIG_CER_NOT_AFTER

        ''' <summary>
        ''' Identifica il numero di elementi delle coppie Oid, Name, Value relative alle informazioni dei dati del firmatario del Certificate della marcatura temporale
        ''' </summary>
        DMT_SIG_CER_SUBJECT_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle informazioni dei dati del firmatario del Certificate della marcatura temporale
        ''' </summary>
        DMT_SIG_CER_SUBJECT_ITEM

        ''' <summary>
        ''' Identifica le coppie Oid e Name dell'algoritmo di chiave pubblica del Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_SIG_CER_SUB_PUBLIC_KEY

        ''' <summary>
        '''  Identifica il numero di elementi delle coppie Oid, Name e Value relative alle estensioni contenute nel Certificate della marcatura temporale
        ''' </summary>
        DMT_SIG_CER_EXTENSION_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle estensioni contenute nel Certificate del firmatario della marcatura temporale
        ''' </summary>
        DMT_SIG_CER_EXTENSION_ITEM

        ''' <summary>
        ''' Identifica la versione della marcatura temporale
        ''' </summary>
        DMT_SIG_SIG_VERSION

        ''' <summary>
        ''' Identifica il numero di elementi relativi all'ente firmatario del messaggio di marcatura
        ''' </summary>
        DMT_SIG_SIG_ISSUER_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative alle informazioni dell'ente firmatario del messaggio di marcatura
        ''' </summary>
        DMT_SIG_SIG_ISSUER_ITEM

        ''' <summary>
        ''' Identifica il seriale del firmatario della marcatura temporale
        ''' </summary>
        DMT_SIG_SIG_SERIAL_NUMBER

        ''' <summary>
        ''' Identifica l'algoritmo utilizzato per l'hash del messaggio relativo alla marcatura temporale
        ''' </summary>
        DMT_SIG_SIG_HASH_ALGORITHM

        ''' <summary>
        ''' Identifica l'algoritmo utilizzato per la cifratura del hash del messaggio relativo alla marcatura temporale
        ''' </summary>
        DMT_SIG_SIG_HASH_ENC_ALGORITHM

        ''' <summary>
        ''' Identifica il numero di elementi degli attributi di autenticazione utilizzati
        ''' </summary>
        DMT_SIG_SIG_AUTH_ATTR_N_ITEMS

        ''' <summary>
        ''' Identifica le coppie Oid, Name, Value relative agli attributi di autenticazione utilizzati
        ''' </summary>
        DMT_SIG_SIG_AUTH_ATTR_ITEM
    End Enum

    ''' <summary>
    ''' Enumeratore per identificare i diversi tipi di server di timestamp
    ''' </summary>
    Public Enum TIPO_SERVER_TIMESTAMP
        ''' <summary>
        ''' No values are given, so members take 0 to 3 in declaration order. SERVER_FREE is 0,
        ''' which is what an unset variable of this type holds. Inserting or reordering members
        ''' renumbers every member after that point.
        ''' </summary>
        SERVER_FREE
        SERVER_INFOCERT
        SERVER_POSTECOM
        ''' <summary>
        ''' SERVER_ARUBA is 3. New members added after it leave the existing numbers unchanged.
        ''' </summary>
        SERVER_ARUBA
    End Enum

    ''' <summary>
    ''' Enumeratore per identificare i diversi tipi di file timestamp
    ''' </summary>
    Public Enum TIPO_FILE_TIMESTAMP
        ''' <summary>
        ''' The values are explicit, so reordering these two members keeps their numbers.
        ''' M7M_TIMESTAMP is 0 and is therefore what an unset variable of this type holds.
        ''' </summary>
        M7M_TIMESTAMP = 0
        TSD_TIMESTAMP = 1
    End Enum
#End Region

#Region "Enumerazioni per gestione dati contabilità"
    ''' <summary>
    ''' Enumeratore per identificare il tipo di comunicazione
    ''' </summary>
    Public Enum TIPO_COMUNICAZIONE
        ''' <summary>
        ''' Identifica la comunicazione di tipo ordinaria
        ''' </summary>
        COM_ORDINARIA = 1

        ''' <summary>
        ''' Identifica la comunicazione di tipo Sostitutiva correttiva
        ''' </summary>
        COM_SOSTITUTIVA_CORRETTIVA = 2

        ''' <summary>
        ''' Identifica la comunicazione di tipo Sostitutiva con riversamento
        ''' </summary>
        COM_SOSTITUTIVA_RIVERSAMENTO = 3
    End Enum

    ''' <summary>
    ''' Enumeratore per identificare il sesso dell'utente
    ''' </summary>
    Public Enum TIPO_SESSO
        ''' <summary>
        ''' Sesso Maschile
        ''' </summary>
        MASCHIO = 1

        ''' <summary>
        ''' Sesso Femminile
        ''' </summary>
        FEMMINA = 2
    End Enum


    ''' <summary>
    ''' Enumeratore per identificare il tipo di documento di contabilità trattato
    ''' </summary>
    Public Enum TIPO_DOCUMENTO
        ''' <summary>
        ''' Every member has an explicit number, so moving members around keeps their values, while
        ''' editing a number changes what every comparison against that member means. No member is
        ''' 0, so a variable left at its default matches no member and Enum.IsDefined returns False
        ''' for it. The same holds for TIPO_COMUNICAZIONE and TIPO_SESSO, which also start at 1.
        ''' </summary>
        FATTURE_EMESSE = 1
        FATTURE_RICEVUTE = 2
        NOTA_VARIAZIONE_AUMENTO = 3
        NOTA_VARIAZIONE_DIMINUZIONE = 4
        DOCUM_TRASPORTO = 5
        SCONTRINO = 6
        RICEVUTA = 7
        BOLLA = 8
        LIBRO_GIORNALE = 9
        LIBRO_INVENTARI = 10
        LIBRO_MASTRO = 11
        REGISTRO_CRONOLOGICO = 12
        LIBRO_CESPITI = 13
        REGISTRO_IRPEF = 14
        REGISTRO_FATTURE_ACQUISTO = 15
        REGISTRO_ACQUISTI_AGENZIE_VIAGGIO = 16
        REGISTRO_FATTURE_EMESSE = 17
        REGISTRO_FATTURE_INSOSPESO = 18
        REGISTRO_CORRISPETTIVI = 19
        GIORNALE_FONDO = 20
        REGISTRO_CORRISPETTIVI_AGENZIE_VIAGGIO = 21
        REGISTRO_EMERGENZA_IVA = 22
        BOLLETTARIO = 23
        REGISTRO_PRIMA_NOTA = 24
        REGISTRO_UNICO_IVA = 25
        REGISTRO_RIEPILOGATIVO_IVA = 26
        REGISTRO_SEZIONALE_IVA_ACQUISITI_INTRA_UE = 27
        REGISTRO_ACQUISTI_INTRA_UE_NON_COMM = 28
        REGISTRO_TRASFERIMENTI_INTRA_UE = 29
        REGISTRO_DICH_INTENTI_EMESSE = 30
        REGISTRO_DICH_INTENTI_RICEVUTE = 31
        REGISTRO_OMAGGI = 32
        REGISTRO_MEMORIA_PROD_CONTRASSEGNO = 33
        REGISTRO_LAVORAZIONE_PROD_CONTRASSEGNO = 34
        REGISTRO_CARICO_PROD_CONTRASSEGNO = 35
        REGISTRO_SCARICO_PROD_CONTRASSEGNO = 36
        REGISTRO_BENI_IN_DEPOSITO = 37
        REGISTRO_BENI_IN_CONTO_LAVORAZIONE = 38
        REGISTRO_BENI_COMODATO = 39
        REGISTRO_BENI_PROVA = 40
        REGISTRO_SEZIONALE_IVA_INTERNO = 41
        REGISTRO_CARICO_STAMPATI_FISCALI = 42
        REGISTRO_SOC_CONTROLLANTI_CONTROLLATE = 43
        REGISTRO_CARICO_SCARICO_REGIME_MARGINE_METODO_ANALITICO = 44
        REGISTRO_ACQUISTI_REGIME_MARGINE_METODO_GLOBALE = 45
        REGISTRO_VENDITE_REGIME_MARGINE_METODO_GLOBALE = 46
        REGISTRO_CARICO_CENTRI_ELAB_DATI = 47
        REGISTRO_SCARICO_CENTRI_ELAB_DATI = 48
        REGISTRO_SOMME_RICEVUTE_DEPOSITO = 49
        REGISTRO_EDITORI = 50
        LIBRO_SOCI = 51
        LIBRO_OBBLIGAZIONI = 52
        LIBRO_ADUNANZE_DELIB_ASSEMBLEE = 53
        LIBRO_ADUNANZE_DELIB_CONSIGLIO_AMMINISTRAZIONE = 54
        LIBRO_ADUNANZE_DELIB_COLLEGIO_SINDACALE = 55
        LIBRO_ADUNANZE_DELIB_COMITATO_ESECUTIVO = 56
        LIBRO_ADUNANZE_DELIB_ASSEMBLE_E_AZIONISTI = 57
        ALTRI_REGISTRI = 58
        UNICO_PERSONE_FISICHE = 59
        UNICO_SOCIETA_PERSONE = 60
        UNICO_SOCIETA_CAPITALE = 61
        UNICO_ENTI_NON_COMMERCIALI = 62
        IRAP_PERSONE_FISICHE = 63
        IRAP_SOCIETA_PERSONE = 64
        IRAP_SOCIETA_CAPITALE = 65
        UNICO_ENTI_NON_COMMERCIALI_ED_EQUIPARATI = 66
        IRAP_AMMINISTRAZIONI_ED_ENTI_PUBBLICI = 67
        MODELLO_730 = 68
        MODELLO_CONSOLIDATO_NAZIONALE_E_MONDIALE = 69
        MODELLO_IVA = 70
        MODELLO_IVA_VR_RICHIESTA_RIMBORSO_CREDITO_IVA = 71
        MODELLO_IVA_26LP_2006_PROSPETTO_LIQUIDAZIONI_PERIODICHE = 72
        MODELLO_IVA_74BIS = 73
        COMUNICAZIONE_ANNUALE_DATI_IVA = 74
        MODELLO_RICHIESTA_RIMBORSO_CREDITO_IVA_TRIMESTRALE = 75
        MODELLO_DATI_CONTENUTI_DICHIARAZIONE_INTENTO_RICEVUTE = 76
        MODELLO_770_SEMPLIFICATO = 77
        MODELLO_770_ORDINARIO = 78
        MODELLO_CERTIFICAZIONE_CUD = 79
        MODELLO_F23 = 80
        MODELLO_F24 = 81
        MODELLI_ALLEGATI_DICHIARAZIONE_REDDITI_MODELLO_UNICO = 82
        MODELLI_ANNOTAZIONE_SEPARATA = 83
        RICEVUTA_PRESENTAZIONE_MODELLI_DICHIARAZIONE = 84
        ALTRI_DOCUMENTI = 85
    End Enum
#End Region
#End Region
End Namespace
