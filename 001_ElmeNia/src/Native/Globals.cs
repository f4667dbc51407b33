/*
 * Holds the process-wide state that the Module1 partial files share: validation flags, last-error
 * codes, proxy and timeout settings, pointers to certificate, timestamp and signed-info
 * structures, and an npos cell. Small helpers map native failure routines onto .NET exceptions and
 * report an exception's message into a caller's buffer. Others clear fixed-size structures by
 * zeroing their bytes.
 */
using System;
using System.Runtime.InteropServices;

namespace ElmeNia
{
    internal unsafe partial class Module1
    {
        // Set by a validation the library does not hold; every gated dmt* entry answers -22 while false.
        internal static bool fIsValidated;
        internal static bool fIsExpired;

        internal static uint dmtLastError;
        internal static int dmtDimatekLastError;
        // One error slot under both names.
        internal static ref int dmtTaltetecLastError => ref dmtDimatekLastError;

        internal static int g_CertIndex;
        internal static int g_disableallPinInterfaces;
        internal static uint g_dwTimeout;
        internal static short g_nProxyPort;
        internal static sbyte* g_szProxy;
        internal static sbyte* g_szProxyLogin;
        internal static sbyte* g_szProxyPassword;

        internal static DIMATEK_CERTIFICATE_INFO* gpDimatekCertificateInfo;
        internal static DIMATEK_TIMESTAMP* gpDimatekTimestamp;
        internal static DIMATEK_SIGNED_INFO* gpDimatekSignedInfo;

        internal static std.cl* m_callbackFile;
        internal static DateTime dhf;

        // std::string::npos, read through a pointer.
        internal static readonly uint* BasicStringNpos = NewNpos();

        /// <summary>
        /// Allocates 4 unmanaged bytes once, at type initialisation, and keeps them for the life of
        /// the process. BasicStringFind returns the value stored here to mean not found.
        /// </summary>
        private static uint* NewNpos()
        {
            uint* npos = (uint*)Marshal.AllocHGlobal(4);
            *npos = uint.MaxValue;
            return npos;
        }

        internal static DateTime efx()
        {
            // Returns local time, not UTC.
            return DateTime.Now;
        }

        // AtlThrow.
        internal static void AtlThrow(int hr)
        {
            // The COMException carries hr as its HResult.
            throw new COMException(null, hr);
        }

        internal static void _invalid_parameter_noinfo()
        {
            // Turns the runtime's invalid-parameter path into a managed ArgumentException.
            throw new ArgumentException("Invalid parameter");
        }

        // Writes the message of the last caught exception to szLastErrorDesc and, when asked, shows it.
        internal static int ReportException(Exception exception, int fDisplayErrorInfo, sbyte* szLastErrorDesc)
        {
            // A null exception gives empty text, and no message box is shown.
            string message = exception == null ? "" : exception.Message;
            // The message is copied to unmanaged ANSI memory so that strcpy and MessageBox can
            // read it, and it is freed after both uses. szLastErrorDesc needs room for the whole
            // message and its terminator.
            IntPtr text = Marshal.StringToHGlobalAnsi(message);
            if (szLastErrorDesc != null)
                strcpy(szLastErrorDesc, (sbyte*)text);
            if (fDisplayErrorInfo != 0 && exception != null)
                MessageBox(null, (sbyte*)text, null, 0);
            Marshal.FreeHGlobal(text);
            // Returns 0 whether or not there was an exception.
            return 0;
        }

        internal static int ArchSostControllaDatiAnagrafici(int hDmt, DATI_ANAGRAFICI datiAnagrafici)
        {
            // CodiceFiscale is a 4-byte slot holding a string pointer, and both a zero pointer and
            // an empty string give -2. No other field is examined.
            if (datiAnagrafici.CodiceFiscale == 0 || strlen((sbyte*)datiAnagrafici.CodiceFiscale) == 0)
                return -2;
            return 0;
        }

        internal static int ResetDimatekCertificateInfoStructureold(DIMATEK_CERTIFICATE_INFO_OLD* p)
        {
            // Clears all 77128 bytes.
            memset(p, 0, (uint)sizeof(DIMATEK_CERTIFICATE_INFO_OLD));
            return 0;
        }

        internal static int ResetDimatekSignerInfoStructureold(DIMATEK_SIGNER_INFO_OLD* p)
        {
            // Clears all 52488 bytes.
            memset(p, 0, (uint)sizeof(DIMATEK_SIGNER_INFO_OLD));
            return 0;
        }

        // DIMATEK_CERTIFICATE_INFO and DIMATEK_TIMESTAMP: nothing in the library fills them, so
        // initialising and freeing both clear them.
        internal static void InitCertificateInfo(DIMATEK_CERTIFICATE_INFO* c) { memset(c, 0, (uint)sizeof(DIMATEK_CERTIFICATE_INFO)); }
        internal static void FreeCertificateInfo(DIMATEK_CERTIFICATE_INFO* c) { memset(c, 0, (uint)sizeof(DIMATEK_CERTIFICATE_INFO)); }
        internal static void InitTimestamp(DIMATEK_TIMESTAMP* c) { memset(c, 0, (uint)sizeof(DIMATEK_TIMESTAMP)); }
        internal static void FreeTimestamp(DIMATEK_TIMESTAMP* c) { memset(c, 0, (uint)sizeof(DIMATEK_TIMESTAMP)); }
    }
}
