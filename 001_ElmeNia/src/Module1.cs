/*
 * Helpers that work on raw native memory at fixed byte offsets: character-set conversion and
 * string matching, Base64 length and decoding routines, COM pointer slot accessors, and setup and
 * teardown of a DMTOBJ record. Three validators check nested records, where the transmission
 * record points to an intermediary record, and report failures through the shared globals
 * dmtLastError and dmtDimatekLastError, putting the OS last error back before they return. Several
 * entry points return -22 until fIsValidated is set, then call GetExpiredDate before delegating.
 * Pointers are read and stored as 4-byte ints, so every layout assumes 32-bit pointers.
 */
using System;
using System.Runtime.InteropServices;

namespace ElmeNia;

internal partial class Module1
{
    internal static unsafe sbyte* strchr(sbyte* _Str, int _Ch)
    {
        return CrtStrchr(_Str, _Ch);
    }

    internal static uint dwo()
    {
        return 3U;
    }

    /// <summary>
    /// Converts a null-terminated multibyte string in code page acp into lpw, which holds nChars
    /// UTF-16 units. lpw is made an empty string first, so it is terminated even if conversion
    /// fails. The result is null on a null argument or a failed conversion.
    /// </summary>
    internal static unsafe char* AtlA2WHelper(char* lpw, sbyte* lpa, int nChars, uint acp)
    {
        if (lpw == null || lpa == null)
        {
            return null;
        }
        *(short *)lpw = 0;
        // A length of -1 makes the API convert through the terminator and include it in the
        // output.
        if (MultiByteToWideChar(acp, 0U, lpa, -1, lpw, nChars) == 0)
        {
            return null;
        }
        return lpw;
    }

    internal static unsafe ATL.CAtlException* InitAtlException(ATL.CAtlException* c, int hr)
    {
        *(int*)c = hr;
        return c;
    }

    internal static unsafe int TermCriticalSection(ATL.CComCriticalSection* c)
    {
        DeleteCriticalSection((_RTL_CRITICAL_SECTION*)c);
        return 0;
    }

    internal static unsafe void DestroyUnknownPtr(ATL.bz* c)
    {
        ReleaseUnknownComPtrBase((ATL.cf*)c);
    }

    internal static unsafe ATL.CAtlReleaseManagedClassFactories* InitAtlReleaseManagedClassFactories(
      ATL.CAtlReleaseManagedClassFactories* c)
    {
        return c;
    }

    internal static unsafe void DestroyStreamPtr(ATL.cb* c)
    {
        ReleaseStreamComPtrBase((ATL.cj*)c);
    }

    internal static unsafe void* @new(uint __unnamed000, void* _Where)
    {
        return _Where;
    }

    internal static unsafe void delete(void* c, void* s)
    {
    }

    /// <summary>
    /// Size in characters of the Base64 text for nSrcLen bytes. Flag bit 1 skips the padding
    /// allowance and bit 2 skips the two characters per line break. Example with nSrcLen=10 and
    /// flags 0: 40/3=13, plus 10%3=1 gives 14, rounded up to a multiple of 4 gives 16, one line
    /// adds 2, result 18.
    /// </summary>
    internal static int Base64EncodeGetRequiredLength(int nSrcLen, uint dwFlags)
    {
        // The product is computed in 64 bits so that the range check below catches inputs above
        // about 536 million bytes before the division.
        long num0 = (long)nSrcLen * 4L;
        int num2 = num0 <= (long)int.MaxValue ? 1 : 0;
        if (num2 == 0)
            AtlThrow(-2147467259);
        int num1 = (int)(num0 / 3L);
        if (((int)dwFlags & 1) == 0)
            num1 += nSrcLen % 3;
        // Lines hold 76 characters; each line, including a partial last one, counts one break pair
        // (num5 = lines * 2).
        int num3 = num1 / 76 + 1;
        int num4 = num1 % 76;
        if (num4 != 0 && num4 % 4 != 0)
            num1 += 4 - num4 % 4;
        int num5 = num3 * 2;
        if (((int)dwFlags & 2) == 0)
            num1 += num5;
        return num1;
    }

    internal static unsafe tm* dxc(long* _Time)
    {
        return _gmtime64(_Time);
    }

    internal static unsafe long dxd(tm* _Tm)
    {
        return _mkgmtime64(_Tm);
    }

    internal static unsafe sbyte* LogicErrorWhat(std.logic_error* c)
    {
        return BasicStringCStr((std.cc*)((IntPtr)c + 12));
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ArchSostCheckStringPattern(sbyte* strToCheck, sbyte* strPattern)
    {
        uint num;
        // Every character of strToCheck must occur in strPattern. An empty strToCheck yields true,
        // and strlen is evaluated again on every pass.
        for (num = 0U; num < strlen(strToCheck); ++num)
        {
            if (strchr(strPattern, (int) strToCheck[num]) == null)
                return false;
        }
        return true;
    }

    /// <summary>
    /// Returns 0 when the record is valid. It checks the embedded DATI_ANAGRAFICI at offset 0, then
    /// needs a non-null, non-empty string pointer at offset 52. On failure it returns -2 or the
    /// nested validator's code.
    /// </summary>
    internal static unsafe int ArchSostControllaDatiTitolareContabilita(
      int hDmt,
      TITOLARE_CONTABILITA* pTitolareContabilita)
    {
        uint num = dwo();
        // Both error globals are cleared on entry so that codes left by an earlier call are not
        // reported from this one.
        dmtLastError = 0U;
        dmtDimatekLastError = 0;
        if (pTitolareContabilita == null)
        {
            dmtDimatekLastError = -2;
        }
        else
        {
            dmtDimatekLastError = ArchSostControllaDatiAnagrafici(hDmt,
              *(DATI_ANAGRAFICI*)pTitolareContabilita);
            if (dmtDimatekLastError == 0)
            {
                if ((uint) *(int*) ((IntPtr)pTitolareContabilita + 52) == 0U)
                {
                    dmtDimatekLastError = -2;
                }
                else
                {
                    if (strlen(*(sbyte**) ((IntPtr)pTitolareContabilita + 52)) == 0U)
                        dmtDimatekLastError = -2;
                    else
                        return 0;
                }
            }
        }
        // Shared failure tail, also used by the next two validators. A pending OS error is copied
        // into dmtLastError, or turned into -1 when no own code was set. It is then written back
        // with SetLastError so the caller still sees it. With no OS error, a missing own code
        // becomes -13.
        if ((ulong) GetLastError() != 0UL)
        {
            if (dmtDimatekLastError == 0)
            {
                dmtLastError = (uint) GetLastError();
                dmtDimatekLastError = -1;
            }
            else
                dmtLastError = (uint) GetLastError();
        }
        int result;
        if (dmtLastError != 0U)
        {
            if (dmtDimatekLastError == 0)
            {
                SetLastError(dmtLastError);
                result = -1;
            }
            else
            {
                SetLastError(dmtLastError);
                result = dmtDimatekLastError;
            }
        }
        else
            result = dmtDimatekLastError != 0 ? dmtDimatekLastError : -13;
        return result;
    }

    /// <summary>
    /// A null pointer counts as valid because this record is optional. Otherwise the string at
    /// offset 0 must be non-empty and the int at offset 8 must be 1 or 2; anything else gives -2.
    /// </summary>
    internal static unsafe int ArchSostControllaDatiIntermediarioTrasmissione(
      int hDmt,
      INTERMEDIARIO_TRASMISSIONE* pIntermediarioTrasmissione)
    {
        uint num = dwo();
        dmtLastError = 0U;
        dmtDimatekLastError = 0;
        if (pIntermediarioTrasmissione == null)
            return 0;
        if (*(int*) pIntermediarioTrasmissione == 0)
        {
            dmtDimatekLastError = -2;
        }
        else if (strlen(*(sbyte**) pIntermediarioTrasmissione) == 0U)
        {
            dmtDimatekLastError = -2;
        }
        else if (*(int*) ((IntPtr)pIntermediarioTrasmissione + 8) < 1 || *(int*) ((IntPtr)pIntermediarioTrasmissione + 8) > 2)
        {
            dmtDimatekLastError = -2;
        }
        else
        {
            return 0;
        }
        if ((ulong) GetLastError() != 0UL)
        {
            if (dmtDimatekLastError == 0)
            {
                dmtLastError = (uint) GetLastError();
                dmtDimatekLastError = -1;
            }
            else
                dmtLastError = (uint) GetLastError();
        }
        int num2;
        if (dmtLastError != 0U)
        {
            if (dmtDimatekLastError == 0)
            {
                SetLastError(dmtLastError);
                num2 = -1;
            }
            else
            {
                SetLastError(dmtLastError);
                num2 = dmtDimatekLastError;
            }
        }
        else
            num2 = dmtDimatekLastError != 0 ? dmtDimatekLastError : -13;
        return num2;
    }

    /// <summary>
    /// Needs a non-empty string at offset 0. The pointer at offset 4 is passed to the intermediary
    /// validator, which accepts null. That nested call clears and may set the same globals, so its
    /// return value becomes this call's code.
    /// </summary>
    internal static unsafe int ArchSostControllaDatiTrasmissione(
      int hDmt,
      DATI_TRASMISSIONE* pDatiTrasmissione)
    {
        uint num = dwo();
        dmtLastError = 0U;
        dmtDimatekLastError = 0;
        if (pDatiTrasmissione == null)
        {
            dmtDimatekLastError = -2;
        }
        else
        {
            if ((uint) *(int*) pDatiTrasmissione == 0U)
            {
                dmtDimatekLastError = -2;
            }
            else
            {
                if (strlen(*(sbyte**) pDatiTrasmissione) == 0U)
                {
                    dmtDimatekLastError = -2;
                }
                else
                {
                    dmtDimatekLastError = ArchSostControllaDatiIntermediarioTrasmissione(hDmt,
                      *(INTERMEDIARIO_TRASMISSIONE**) ((IntPtr)pDatiTrasmissione + 4));
                    if (dmtDimatekLastError == 0)
                        return 0;
                }
            }
        }
        if ((ulong) GetLastError() != 0UL)
        {
            if (dmtDimatekLastError == 0)
            {
                dmtLastError = (uint) GetLastError();
                dmtDimatekLastError = -1;
            }
            else
                dmtLastError = (uint) GetLastError();
        }
        int num2;
        if (dmtLastError != 0U)
        {
            if (dmtDimatekLastError == 0)
            {
                SetLastError(dmtLastError);
                num2 = -1;
            }
            else
            {
                SetLastError(dmtLastError);
                num2 = dmtDimatekLastError;
            }
        }
        else
            num2 = dmtDimatekLastError != 0 ? dmtDimatekLastError : -13;
        return num2;
    }

    internal static unsafe ATL.bz* ConstructUnknownComPtr(ATL.bz* c)
    {
        ConstructUnknownComPtrBase((ATL.cf*)c);
        return c;
    }

    /// <summary>
    /// Reads the interface pointer stored in the smart-pointer slot without changing its reference
    /// count.
    /// </summary>
    internal static unsafe IUnknown* GetUnknownPtr(ATL.cf* c)
    {
        return *(IUnknown**)c;
    }

    /// <summary>
    /// Returns the slot's own address, so an out-parameter API can write a new interface pointer
    /// straight into it. The slot should be empty first, or its old pointer is overwritten.
    /// </summary>
    internal static unsafe IUnknown** GetUnknownAddress(ATL.cf* c)
    {
        return (IUnknown**)c;
    }

    internal static unsafe IXmlWriter** GetXmlWriterAddress(ATL.cg* c)
    {
        return (IXmlWriter**)c;
    }

    internal static unsafe ATL.ci* GetXmlWriterNoAddRef(ATL.cg* c)
    {
        return *(ATL.ci**)c;
    }

    internal static unsafe ATL.cb* ConstructStreamComPtr(ATL.cb* c)
    {
        ConstructStreamComPtrBase((ATL.cj*)c);
        return c;
    }

    internal static unsafe IStream* GetStreamPtr(ATL.cj* c)
    {
        return *(IStream**)c;
    }

    internal static unsafe IStream** GetStreamAddress(ATL.cj* c)
    {
        return (IStream**)c;
    }

    /// <summary>
    /// Sum of the int at offset 0 and the low 32 bits of the long at offset 8; larger values are
    /// truncated.
    /// </summary>
    internal static unsafe int StreamPositionOffset(std.ck* c)
    {
        return *(int*)c + (int)*(long*)((IntPtr)c + 8);
    }

    /// <summary>
    /// A zero slot marks an empty smart pointer, and the release and copy helpers start from that
    /// state.
    /// </summary>
    internal static unsafe ATL.cf* ConstructUnknownComPtrBase(ATL.cf* c)
    {
        *(int*)c = 0;
        return c;
    }

    internal static unsafe ATL.cj* ConstructStreamComPtrBase(ATL.cj* c)
    {
        *(int*)c = 0;
        return c;
    }

    /// <summary>
    /// Reverse of AtlA2WHelper: writes the UTF-16 string lpw into lpa as code page acp, at most
    /// nChars bytes. It returns null on a null argument or a failed conversion, leaving lpa empty.
    /// </summary>
    internal static unsafe sbyte* AtlW2AHelper(sbyte* lpa, char* lpw, int nChars, uint acp)
    {
        if (lpa == null || lpw == null)
        {
            return null;
        }
        *lpa = 0;
        if (WideCharToMultiByte(acp, 0U, lpw, -1, lpa, nChars, null, null) == 0)
        {
            return null;
        }
        return lpa;
    }

    /// <summary>
    /// Returns the source length as the byte bound. Every 4 characters decode to at most 3 bytes,
    /// so this always covers the output.
    /// </summary>
    internal static int Base64DecodeGetRequiredLength(int nSrcLen)
    {
        return nSrcLen;
    }

    /// <summary>
    /// Maps the standard Base64 alphabet to 0–63: A–Z to 0–25, a–z to 26–51, 0–9 to 52–61, '+' to
    /// 62 and '/' to 63. Any other value, including '=' padding, line breaks and negative sbytes
    /// widened to uint, gives -1.
    /// </summary>
    internal static int DecodeBase64Char(uint ch)
    {
        checked
        {
            if (ch >= 65U && ch <= 90U)
            {
                return (int)(ch - 65U);
            }
            if (ch >= 97U && ch <= 122U)
            {
                return (int)(ch - 97U + 26U);
            }
            if (ch >= 48U && ch <= 57U)
            {
                return (int)(52U + (ch - 48U));
            }
            if (ch == 43U)
            {
                return 62;
            }
            if (ch == 47U)
            {
                return 63;
            }
        }
        return -1;
    }

    /// <summary>
    /// Returns 1 only if every decoded byte fit in pbDest. Either way, *pnDestLen receives the
    /// number of bytes the input decodes to, so a call with a null pbDest gives the needed size.
    /// Decoding stops at nSrcLen characters or a zero byte met at a group boundary.
    /// </summary>
    internal static unsafe int Base64Decode(sbyte* szSrc, int nSrcLen, byte* pbDest, int* pnDestLen)
    {
        if (szSrc == null || pnDestLen == null)
            return 0;
        sbyte* szSrc1 = szSrc + nSrcLen;
        int num1 = 0;
        int num2 = pbDest == null ? 1 : 0;
        while (szSrc < szSrc1 && *szSrc != (sbyte)0)
        {
            uint num3 = 0;
            int num4 = 0;
            int num5;
            // Collects up to four valid characters. Invalid ones are consumed but undo the counter
            // increment, so they never fill a group slot.
            for (num5 = 0; num5 < 4 && szSrc < szSrc1; ++num5)
            {
                sbyte src = *szSrc;
                ++szSrc;
                int num6 = DecodeBase64Char((uint)src);
                if (num6 == -1)
                {
                    --num5;
                }
                else
                {
                    uint num7 = num3 << 6;
                    num3 = num7 | (uint)num6;
                    num4 += 6;
                }
            }
            // Once the output would overflow, num2 stays set. Writing stops, but counting goes on
            // so that the full required length is still reported.
            if (num2 == 0 && num1 + num4 / 8 > *pnDestLen)
                num2 = 1;
            // Moves the collected bits to the top of a 24-bit field. For "TWE=" the values 19, 22
            // and 4 give 18 bits, and after the 6-bit shift the two top bytes are 0x4D, 0x61
            // ("Ma").
            uint num8 = num3 << 24 - num4;
            int num9;
            for (num9 = 0; num9 < num4 / 8; ++num9)
            {
                if (num2 == 0)
                {
                    *(sbyte*) pbDest = (sbyte) (((int) num8 & 16711680) >> 16);
                    ++pbDest;
                }
                num8 <<= 8;
                ++num1;
            }
        }
        *pnDestLen = num1;
        return num2 == 0 ? 1 : 0;
    }

    internal static unsafe long dyc(tm* _Tm)
    {
        return _mkgmtime64(_Tm);
    }

    /// <summary>
    /// Appends _Source to a buffer treated as 1000 bytes by strcat_s. It returns that function's
    /// error code, which is 0 on success.
    /// </summary>
    internal static unsafe int AppendToFixedBuffer(a.ek* _Dest, sbyte* _Source)
    {
        return (int) strcat_s((sbyte*) _Dest, 1000UL, _Source);
    }

    /// <summary>
    /// Sets the initial state of DMTOBJ. The first field is 1, and the -1 markers go at offsets 24,
    /// 84 and 136. The pointer fields at 144, 152 and 2216 start at zero, which FreeDmtObj uses to
    /// skip them.
    /// </summary>
    internal static unsafe void InitDmtObj(DMTOBJ* c)
    {
        *(int*) c = 1;
        *(int*) ((IntPtr)c + 4) = 0;
        *(int*) ((IntPtr)c + 8) = 0;
        *(int*) ((IntPtr)c + 12) = 0;
        *(int*) ((IntPtr)c + 16) = 0;
        *(int*) ((IntPtr)c + 20) = 0;
        *(int*) ((IntPtr)c + 24) = -1;
        *(int*) ((IntPtr)c + 28) = 0;
        *(int*) ((IntPtr)c + 32) = 0;
        *(int*) ((IntPtr)c + 36) = 0;
        uint num1;
        // Two arrays of ten 4-byte slots, at offsets 40–76 and 92–128, each get the result of
        // @new(20U). Each array is followed by the fields reset just below.
        for (num1 = 0U; num1 < 10U; ++num1)
        {
            _CERT_CONTEXT* _CertContextPtr =
              (_CERT_CONTEXT*) @new(20U);
            *(int*) ((byte*)c + 40 + 4 * num1) = (int) _CertContextPtr;
        }
        uint num2;
        for (num2 = 0U; num2 < 10U; ++num2)
        {
            _CERT_CONTEXT* _CertContextPtr =
              (_CERT_CONTEXT*) @new(20U);
            *(int*) ((byte*)c + 92 + 4 * num2) = (int) _CertContextPtr;
        }
        *(int*) ((IntPtr)c + 80) = 0;
        *(int*) ((IntPtr)c + 132) = 0;
        *(int*) ((IntPtr)c + 84) = -1;
        *(int*) ((IntPtr)c + 136) = -1;
        *(int*) ((IntPtr)c + 88) = 0;
        *(int*) ((IntPtr)c + 140) = 0;
        *(int*) ((IntPtr)c + 144) = 0;
        *(int*) ((IntPtr)c + 148) = 0;
        *(int*) ((IntPtr)c + 152) = 0;
        *(int*) ((IntPtr)c + 2216) = 0;
        uint num3 = 0;
    }

    /// <summary>
    /// Releases what InitDmtObj and later use stored: the dmtFree-owned values at 2216, 144 and
    /// 152, and the non-null slots of both ten-entry arrays. The freed fields keep their old
    /// values, so the object must go through InitDmtObj again before any reuse.
    /// </summary>
    internal static unsafe void FreeDmtObj(DMTOBJ* c)
    {
        *(int*) c = 0;
        if (*(int*) ((IntPtr)c + 2216) != 0)
            dmtFree(*(int*) ((IntPtr)c + 2216));
        if (*(int*) ((IntPtr)c + 144) != 0)
            dmtFree(*(int*) ((IntPtr)c + 144));
        if (*(int*) ((IntPtr)c + 152) != 0)
            dmtFree(*(int*) ((IntPtr)c + 152));
        uint num1;
        for (num1 = 0U; num1 < 10U; ++num1)
        {
            if (*(int*) ((byte*)c + 40 + 4 * num1) != 0)
                delete((void*) *(int*) ((byte*)c + 40 + 4 * num1));
        }
        uint num2;
        for (num2 = 0U; num2 < 10U; ++num2)
        {
            if (*(int*) ((byte*)c + 92 + 4 * num2) != 0)
                delete((void*) *(int*) ((byte*)c + 92 + 4 * num2));
        }
    }

    /// <summary>
    /// Same as FreeDmtObj but leaves both ten-slot arrays allocated, so they can be used again.
    /// </summary>
    internal static unsafe void FreeDmtObjBuffers(DMTOBJ* c)
    {
        *(int*) c = 0;
        if (*(int*) ((IntPtr)c + 2216) != 0)
            dmtFree(*(int*) ((IntPtr)c + 2216));
        if (*(int*) ((IntPtr)c + 144) != 0)
            dmtFree(*(int*) ((IntPtr)c + 144));
        if (*(int*) ((IntPtr)c + 152) == 0)
            return;
        dmtFree(*(int*) ((IntPtr)c + 152));
    }

    internal static unsafe void DestroyXmlWriterPtr(ATL.ca* c)
    {
        ReleaseXmlWriterComPtrBase((ATL.cg*)c);
    }

    /// <summary>
    /// Values above 9 become 0, and negative values are stored unchanged.
    /// </summary>
    internal static void dmtCertIndex(int iIndex)
    {
        if (iIndex > 9)
            iIndex = 0;
        g_CertIndex = iIndex;
    }

    internal static void dmtDisablePINGui(int bmode)
    {
        g_disableallPinInterfaces = bmode;
    }

    /// <summary>
    /// Unlike the validators, this does not clear dmtLastError first. A failed CryptSetProviderA
    /// gives -1 with the OS error saved, or -13 if no OS error was set.
    /// </summary>
    internal static unsafe int dmtSetProvider(sbyte* CSPName, uint dwProvType)
    {
        if (!fIsValidated)
            return -22;
        if (CryptSetProviderA(CSPName, dwProvType) != 0)
            return 0;
        if (GetLastError() != 0U)
        {
            dmtLastError = (uint) GetLastError();
            return -1;
        }
        return -13;
    }

    /// <summary>
    /// Maps status codes to negative library codes. 9, 336 and 400 all become -206, and 5 and every
    /// unlisted code become -200, so those results cannot be told apart afterwards.
    /// </summary>
    internal static int dmtResult(int result)
    {
        int num;
        switch (result)
        {
            case 0:
                num = 0;
                break;
            case 2:
                num = -205;
                break;
            case 3:
                num = -213;
                break;
            case 5:
                num = -200;
                break;
            case 6:
                num = -201;
                break;
            case 7:
                num = -202;
                break;
            case 9:
                num = -206;
                break;
            case 10:
                num = -203;
                break;
            case 48:
                num = -229;
                break;
            case 49:
                num = -234;
                break;
            case 50:
                num = -209;
                break;
            case 80:
                num = -219;
                break;
            case 145:
                num = -220;
                break;
            case 160:
                num = -221;
                break;
            case 164:
                num = -222;
                break;
            case 176:
                num = -217;
                break;
            case 177:
                num = -210;
                break;
            case 179:
                num = -218;
                break;
            case 180:
                num = -211;
                break;
            case 181:
                num = -235;
                break;
            case 182:
                num = -236;
                break;
            case 183:
                num = -223;
                break;
            case 184:
                num = -212;
                break;
            case 224:
                num = -214;
                break;
            case 225:
                num = -215;
                break;
            case 226:
                num = -216;
                break;
            case 256:
                num = -224;
                break;
            case 257:
                num = -233;
                break;
            case 258:
                num = -227;
                break;
            case 259:
                num = -228;
                break;
            case 260:
                num = -225;
                break;
            case 261:
                num = -226;
                break;
            case 336:
                num = -206;
                break;
            case 400:
                num = -206;
                break;
            case 401:
                num = -204;
                break;
            default:
                num = -200;
                break;
        }
        return num;
    }

    internal static unsafe ATL.ca* ConstructXmlWriterComPtr(ATL.ca* c)
    {
        ConstructXmlWriterComPtrBase((ATL.cg*)c);
        return c;
    }

    internal static unsafe ATL.ca* CopyXmlWriterComPtr(ATL.ca* c, ATL.ca* lp)
    {
        // Passes the raw interface pointer held in lp's slot, read as a 4-byte int.
        CopyXmlWriterComPtrBase((ATL.cg*)c, *(int*)lp);
        return c;
    }

    internal static unsafe ATL.cb* CopyStreamComPtr(ATL.cb* c, ATL.cb* lp)
    {
        CopyStreamComPtrBase((ATL.cj*)c, *(int*)lp);
        return c;
    }

    internal static unsafe ATL.cg* ConstructXmlWriterComPtrBase(ATL.cg* c)
    {
        *(int*)c = 0;
        return c;
    }

    /// <summary>
    /// Like the three wrappers below, this returns -22 without running until fIsValidated is set.
    /// It calls GetExpiredDate, ignores its result, and returns the worker's code unchanged.
    /// </summary>
    internal static unsafe int DmtEncryptPassword(sbyte* pszName, sbyte* pszPwd, sbyte* pszBuf)
    {
        if (!fIsValidated)
            return -22;
        GetExpiredDate();
        return EncryptPassword(pszName, pszPwd, pszBuf);
    }

    internal static unsafe int DmticlEncryptFile(sbyte* pszSrcFile, sbyte* pszDstFile, sbyte* pszKey)
    {
        if (!fIsValidated)
            return -22;
        GetExpiredDate();
        return iclEncryptFile(pszSrcFile, pszDstFile, pszKey);
    }

    internal static unsafe int DmtDesCbc2EncString32(sbyte* pszData, sbyte* pwd, sbyte* pszBuf)
    {
        if (!fIsValidated)
            return -22;
        GetExpiredDate();
        return (int) DesCbc2EncString32(pszData, pwd, pszBuf);
    }

    internal static unsafe int DmtDesCbc2DecString32(sbyte* pszData, sbyte* pwd, sbyte* pszBuf)
    {
        if (!fIsValidated)
            return -22;
        GetExpiredDate();
        return DesCbc2DecString32(pszData, pwd, pszBuf);
    }
}
