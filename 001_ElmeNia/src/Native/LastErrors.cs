/*
 * Two holders keep the last exception stored by the PDF code and by the XML code. Each reports it
 * through ReportException, which returns 0 and treats a null exception as empty text.
 */
using System;

// Holders of the last exception caught by the PDF and the XML code.
namespace DiMaTekPdf
{
    internal static class GlobalTaltetecPdfException
    {
        /// <summary>
        /// Reporting does not clear this field, so repeated calls report the same exception.
        /// </summary>
        internal static Exception dmtTaltetecLastPdfException;

        internal static unsafe int GetLastPdfError(int fDisplayErrorInfo, sbyte* szLastErrorDesc)
        {
            return ElmeNia.Module1.ReportException(dmtTaltetecLastPdfException, fDisplayErrorInfo, szLastErrorDesc);
        }
    }
}

namespace ElmeNia
{
    internal static class GlobalDimatekXmlException
    {
        internal static Exception dmtDimatekLastXmlException;

        internal static unsafe int GetLastXmlError(int fDisplayErrorInfo, sbyte* szLastErrorDesc)
        {
            return Module1.ReportException(dmtDimatekLastXmlException, fDisplayErrorInfo, szLastErrorDesc);
        }
    }
}
