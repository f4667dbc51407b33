using System.Runtime.InteropServices;

// Layouts the Module1 files read by offset. Pointers sit in 4-byte slots, as the code stores them.
namespace ElmeNia
{
    internal struct tm
    {
        internal int tm_sec, tm_min, tm_hour, tm_mday, tm_mon, tm_year, tm_wday, tm_yday, tm_isdst;
    }

    // Length and pointer to the bytes (WINFO: to 2-byte characters).
    internal struct INFO_DER_BLOB { internal int cbData; internal int pbData; }
    internal struct WINFO_DER_BLOB { internal int cbData; internal int pbData; }
    internal struct DATE_TIME { internal INFO_DER_BLOB Date; internal INFO_DER_BLOB Time; }
    internal struct TIMESTAMP_ACCURACY { internal INFO_DER_BLOB Seconds, Milliseconds, Microseconds; }
    internal struct OID_NAME_VALUE { internal INFO_DER_BLOB Oid; internal WINFO_DER_BLOB Name, Value; }

    internal unsafe struct _CRYPTOAPI_BLOB { internal uint cbData; internal byte* pbData; }
    internal struct _FILETIME { internal uint dwLowDateTime, dwHighDateTime; }
    [StructLayout(LayoutKind.Sequential, Size = 20)] internal struct _CERT_CONTEXT { }
    [StructLayout(LayoutKind.Sequential, Size = 24)] internal struct _RTL_CRITICAL_SECTION { }
    internal struct HWND__ { internal int unused; }
    internal struct HINSTANCE__ { internal int unused; }

    // COM interfaces, reached only through their pointers.
    internal struct IUnknown { internal int lpVtbl; }
    internal struct IStream { internal int lpVtbl; }
    internal struct IXmlReader { internal int lpVtbl; }
    internal struct IXmlWriter { internal int lpVtbl; }

    // Pointer to the certificate information (48 bytes) and to the time stamp (32 bytes).
    internal struct DIMATEK_SIGNED_INFO { internal int CertificateInfo; internal int Timestamp; }
    [StructLayout(LayoutKind.Sequential, Size = 48)] internal struct DIMATEK_CERTIFICATE_INFO { }
    [StructLayout(LayoutKind.Sequential, Size = 32)] internal struct DIMATEK_TIMESTAMP { }

    // Fixed-buffer forms: an OID_NAME_VALUE_OLD is 256 + 256 + 1024 bytes; a DATE_TIME_OLD 16 + 16.
    // Certificate: 8 + 256 + 1536 + 16 x 1536 + 2 x 32 + 16 x 1536 + 1536 + 16 x 1536 = 77128.
    // Signer: 8 + 16 x 1536 + 256 + 1536 + 1536 + 16 x 1536 = 52488.
    [StructLayout(LayoutKind.Sequential, Size = 77128)] internal struct DIMATEK_CERTIFICATE_INFO_OLD { }
    [StructLayout(LayoutKind.Sequential, Size = 52488)] internal struct DIMATEK_SIGNER_INFO_OLD { }
    internal struct DIMATEK_SIGNED_INFO_OLD
    {
        internal DIMATEK_CERTIFICATE_INFO_OLD CertificateInfo;
        internal DIMATEK_SIGNER_INFO_OLD SignerInfo;
    }

    // Ansi string pointers, 4 bytes each: 4 + (6 + 1) x 4 + 5 x 4 = 52 bytes.
    internal struct DATI_ANAGRAFICI
    {
        internal int CodiceFiscale;
        internal int Cognome, Nome, Sesso, NascitaComune, NascitaProvincia, NascitaData, Denominazione;
        internal int SedeLegaleComune, SedeLegaleProvincia, SedeLegaleVia, SedeLegaleNumeroCivico, SedeLegaleCap;
    }
    internal struct TITOLARE_CONTABILITA { internal DATI_ANAGRAFICI DatiAnagrafici; internal int FatturazioneElettronica; }
    internal struct INTERMEDIARIO_TRASMISSIONE
    {
        internal int CodiceFiscale, NumIscrizioneAlboCaf, ImpegnoTrasmissione, DataImpegno;
    }
    internal struct DATI_TRASMISSIONE { internal int SoggettoObbligatoTrasmissione; internal int pIntermediarioTrasmissione; }

    // Card object: 0 state, 12 library handle, 16 buffer, 40 and 92 ten certificate slots each,
    // 144/152/2216 allocated buffers.
    [StructLayout(LayoutKind.Sequential, Size = 2220)] internal struct DMTOBJ { }

    internal enum enumTraceTarget { ttFile, ttWindow, ttFileAndWindow }
    // 4 per-process window flag, 12 file name, 272 size limit, 276 target, 280 initialised.
    [StructLayout(LayoutKind.Sequential, Size = 284)] internal struct CTraceMaker { }

    // Buffer pointer and length (without the terminator).
    internal struct CSTDSTRING { internal int Buffer; internal int Length; }
    // Separator string pointer and its code.
    internal struct COM_CHARCODE { internal int String; internal int Code; }

    // MIME: a field is three strings (name 0, value 28, charset 56); a header holds a field list at 4;
    // a body is a header with its content pointer at 32 and length at 36.
    [StructLayout(LayoutKind.Sequential, Size = 84)] internal struct CMimeField { }
    [StructLayout(LayoutKind.Sequential, Size = 32)] internal struct CMimeHeader { }
    [StructLayout(LayoutKind.Sequential, Size = 40)] internal struct CMimeBody { }
    // 4 input, 8 input size, 12 encoding flag; base64 adds its flag at 16; the field codec its charset at 16.
    [StructLayout(LayoutKind.Sequential, Size = 16)] internal struct CMimeCodeBase { }
    [StructLayout(LayoutKind.Sequential, Size = 20)] internal struct CMimeCodeBase64 { }
    [StructLayout(LayoutKind.Sequential, Size = 44)] internal struct CFieldCodeBase { }
    // Buffer 0, size 4, boundary string 8.
    [StructLayout(LayoutKind.Sequential, Size = 16)] internal struct CMIMEBODYPART { }
}

namespace ElmeNia.a
{
    [StructLayout(LayoutKind.Sequential, Size = 1000)] internal struct ek { }
}

namespace ElmeNia.ATL
{
    // Smart pointers: one interface pointer.
    internal struct bz { internal int p; }
    internal struct ca { internal int p; }
    internal struct cb { internal int p; }
    internal struct cf { internal int p; }
    internal struct cg { internal int p; }
    internal struct cj { internal int p; }
    internal struct hi { internal int p; }
    internal struct hj { internal int p; }
    internal struct ci { internal int lpVtbl; }
    internal struct hk { internal int lpVtbl; }
    internal struct CAtlException { internal int m_hr; }
    internal struct CAtlReleaseManagedClassFactories { internal int unused; }
    internal struct CComCriticalSection { internal _RTL_CRITICAL_SECTION m_sec; }
}

namespace ElmeNia.std
{
    // Iterator and container bases: one pointer each.
    internal struct _Container_base_aux { internal int _Myownedaux; }
    internal struct _Aux_cont { internal int _Mycontainer; }
    internal struct _Iterator_base_aux { internal int _Myaux; }
    internal struct gp { internal int _Myaux; }
    internal struct gq { internal int _Myaux; }
    internal struct gr { internal int _Myaux; }
    internal struct gs { internal int _Myaux; }
    // Allocators: stateless, one slot each.
    internal struct gf { internal int unused; }
    internal struct gh { internal int unused; }
    internal struct gt { internal int unused; }
    internal struct gu { internal int unused; }
    internal struct gv { internal int unused; }
    internal struct gw { internal int unused; }
    internal struct gx { internal int unused; }

    // Lists: 0 aux, 8/12/16 allocators, 20 head sentinel, 24 count. Nodes: 0 next, 4 prev, 8 value.
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct fz
    {
        internal struct ga { internal int _Myaux; internal int _Ptr; }
        internal struct gb { internal int _Myaux; internal int _Ptr; }
    }
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct gc
    {
        internal struct gd { internal int _Myaux; internal int _Ptr; }
        internal struct ge { internal int _Myaux; internal int _Ptr; }
    }
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct gg { }
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct gi { }
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct gj { }
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct gk { }
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct gn { }
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct go { }
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct gl
    {
        [StructLayout(LayoutKind.Sequential, Size = 92)] internal struct _Node { }
    }
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct gm
    {
        internal struct _Node { internal int _Next; internal int _Prev; internal int _Myval; }
    }

    // String: 4 allocator, 16-byte inline buffer or pointer, 20 size, 24 capacity.
    [StructLayout(LayoutKind.Sequential, Size = 28)] internal struct cc { }
    // logic_error: vtable, what-flag and message string at 12.
    [StructLayout(LayoutKind.Sequential, Size = 40)] internal struct logic_error { }
    // Stream position: offset 0, 64-bit position 8.
    internal struct ck { internal int _Myoff; internal int pad; internal long _Fpos; }
    // File streams: the handle of the opened file.
    internal struct cd { internal int _File; }
    internal struct ce { internal int _File; }
    internal struct cl { internal int _File; }
}
