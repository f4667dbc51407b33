/*
 * Helpers behind a MIME and signing module, working on native memory through raw 4-byte offsets,
 * so every pointer here is a 32-bit value stored as an int. There are two circular doubly linked
 * lists with a sentinel head at offset 20 and a count at offset 24. Field nodes hold a CMimeField
 * inline at node offset 8, and body nodes hold a CMimeBody pointer there. Iterators keep their
 * container at offset 0 and their current node at offset 4, and each checked step reports misuse
 * through _invalid_parameter_noinfo. The exported dmt functions return -22 until fIsValidated is
 * set. Small parsers, trace setup and serialized-size helpers complete the set.
 */
using System.Runtime.InteropServices;
using DiMaTekPdf;

namespace ElmeNia;

internal partial class Module1
{
    /// <summary>
    /// Empties the field list in two phases. It first detaches the chain by pointing the sentinel's
    /// links at itself and zeroing the count, then frees the detached nodes one by one.
    /// </summary>
    internal static unsafe void ClearFieldList(std.fz* self)
    {
        // The sentinel node lives at offset 20 of the list and is never freed here; only the nodes
        // after it are released.
        std.gl._Node* head = (std.gl._Node*)*(int*)((nint)self + 20);
        // The first real node must be read before the sentinel's link is overwritten on the next
        // line, or the chain would be lost and its nodes leaked. On an empty list this is the
        // sentinel itself, and the loop below does not run.
        std.gl._Node* node = (std.gl._Node*)*(int*)GlNodeLeft(head);
        *(int*)GlNodeLeft(head) = (int)head;
        *(int*)GlNodeParent(head) = (int)head;
        *(int*)((nint)self + 24) = 0;
        // The last node's forward link still points at the sentinel, so the walk ends there even
        // though the sentinel was already reset.
        while (node != head) {
            // The successor is saved first because the current node is freed below and cannot be
            // read afterwards.
            std.gl._Node* next = (std.gl._Node*)*(int*)GlNodeLeft(node);
            // Runs the node's element destructor without freeing the node (DeleteFieldNode with
            // flag 0), then the next call releases the memory. Both calls use the allocator at
            // list offset 8.
            DestroyFieldNode((std.gu*)((nint)self + 8), node);
            DeallocateFieldNode((std.gu*)((nint)self + 8), node, 1U);
            node = next;
        }
    }

    /// <summary>
    /// Releases the block with delete. The count argument is not used.
    /// </summary>
    internal static unsafe void DeallocateAuxCont(std.gt* self, std._Aux_cont* _Ptr, uint __unnamed001)
    {
        delete((void*)_Ptr);
    }

    /// <summary>
    /// Frees a single field node with delete; the count argument plays no part.
    /// </summary>
    internal static unsafe void DeallocateFieldNode(std.gu* self, std.gl._Node* _Ptr, uint __unnamed001)
    {
        delete((void*)_Ptr);
    }

    /// <summary>
    /// Node memory comes from AllocateFieldNodeMemory. The node's CMimeField at offset 8 is not
    /// constructed here.
    /// </summary>
    internal static unsafe std.gl._Node* AllocateFieldNode(std.gu* self, uint _Count)
    {
        std.gl._Node* node = (std.gl._Node*)AllocateFieldNodeMemory(_Count, 0U);
        return node;
    }

    internal static unsafe void ConstructFieldNodePtr(std.gv* self, std.gl._Node** _Ptr, std.gl._Node** _Val)
    {
        ConstructFieldNodePtrAt(_Ptr, _Val);
    }

    internal static unsafe void DestroyFieldNodePtr(std.gv* self, std.gl._Node** _Ptr)
    {
        DestroyFieldNodePtrAt(_Ptr);
    }

    /// <summary>
    /// A body node's second link sits 4 bytes into the node, right after the link returned by
    /// GmNodeLeft.
    /// </summary>
    internal static unsafe std.gm._Node** GetBodyNodePrev(std.gm._Node* _Pnode)
    {
        std.gm._Node** prev = (std.gm._Node**)((nint)_Pnode + 4);
        return prev;
    }

    /// <summary>
    /// Same two-phase clear as ClearFieldList. Only the stored CMimeBody pointers are discarded,
    /// because DestroyBodyNodeAt does nothing, so the bodies they point to are not destroyed by
    /// this method.
    /// </summary>
    internal static unsafe void ClearBodyList(std.gc* self)
    {
        std.gm._Node* head = (std.gm._Node*)*(int*)((nint)self + 20);
        std.gm._Node* node = (std.gm._Node*)*(int*)GmNodeLeft(head);
        *(int*)GmNodeLeft(head) = (int)head;
        *(int*)GetBodyNodePrev(head) = (int)head;
        *(int*)((nint)self + 24) = 0;
        while (node != head) {
            std.gm._Node* next = (std.gm._Node*)*(int*)GmNodeLeft(node);
            DestroyBodyNode((std.gw*)((nint)self + 8), node);
            DeallocateBodyNode((std.gw*)((nint)self + 8), node, 1U);
            node = next;
        }
    }

    internal static unsafe void DeallocateBodyNode(std.gw* self, std.gm._Node* _Ptr, uint __unnamed001)
    {
        delete((void*)_Ptr);
    }

    internal static unsafe std.gm._Node* AllocateBodyNode(std.gw* self, uint _Count)
    {
        std.gm._Node* node = (std.gm._Node*)AllocateBodyNodeMemory(_Count, 0U);
        return node;
    }

    internal static unsafe void ConstructBodyNodePtr(std.gx* self, std.gm._Node** _Ptr, std.gm._Node** _Val)
    {
        ConstructBodyNodePtrAt(_Ptr, _Val);
    }

    internal static unsafe void DestroyBodyNodePtr(std.gx* self, std.gm._Node** _Ptr)
    {
        DestroyBodyNodePtrAt(_Ptr);
    }

    internal static unsafe void DestroyFieldNode(std.gu* self, std.gl._Node* _Ptr)
    {
        DestroyFieldNodeAt(_Ptr);
    }

    internal static unsafe void DestroyBodyNode(std.gw* self, std.gm._Node* _Ptr)
    {
        DestroyBodyNodeAt(_Ptr);
    }

    internal static unsafe std._Aux_cont* AllocateAuxCont(std.gt* self, uint _Count)
    {
        std._Aux_cont* cont = (std._Aux_cont*)AllocateAuxContMemory(_Count, 0U);
        return cont;
    }

    internal static unsafe std.gv* InitFieldNodePtrAllocator(std.gv* self, std.gf* other)
    {
        return self;
    }

    internal static unsafe void ConstructFieldNodePtrAt(std.gl._Node** _Ptr, std.gl._Node** _Val)
    {
        std.gl._Node** slot;
        slot = (std.gl._Node**)@new(4U, (void*)_Ptr);
        if (slot != null) {
            *(int*)slot = *(int*)_Val;
        }
    }

    internal static unsafe void DestroyFieldNodePtrAt(std.gl._Node** _Ptr)
    {
    }

    internal static unsafe std.gx* InitBodyNodePtrAllocator(std.gx* self, std.gh* other)
    {
        return self;
    }

    internal static unsafe void ConstructBodyNodePtrAt(std.gm._Node** _Ptr, std.gm._Node** _Val)
    {
        std.gm._Node** slot;
        slot = (std.gm._Node**)@new(4U, (void*)_Ptr);
        if (slot != null) {
            *(int*)slot = *(int*)_Val;
        }
    }

    internal static unsafe void DestroyBodyNodePtrAt(std.gm._Node** _Ptr)
    {
    }

    internal static unsafe std.gu* InitFieldNodeAllocator(std.gu* self, std.gf* other)
    {
        return self;
    }

    /// <summary>
    /// Flag 0 tells DeleteFieldNode to run the CMimeField destructor only. Freeing the node is left
    /// to DeallocateFieldNode, which ClearFieldList calls next.
    /// </summary>
    internal static unsafe void DestroyFieldNodeAt(std.gl._Node* _Ptr)
    {
        DeleteFieldNode(_Ptr, 0U);
    }

    internal static unsafe std.gw* InitBodyNodeAllocator(std.gw* self, std.gh* other)
    {
        return self;
    }

    /// <summary>
    /// Body nodes hold only a CMimeBody pointer, so destroying the node has no element work to do.
    /// </summary>
    internal static unsafe void DestroyBodyNodeAt(std.gm._Node* _Ptr)
    {
    }

    internal static unsafe std.gt* InitAuxAllocatorFromField(std.gt* self, std.gf* other)
    {
        return self;
    }

    internal static unsafe std.gt* InitAuxAllocatorFromBody(std.gt* self, std.gh* other)
    {
        return self;
    }

    /// <summary>
    /// Destructs the field in place, then frees the node only when bit 1 of flags is set. The node
    /// address is returned in both cases.
    /// </summary>
    internal static unsafe void* DeleteFieldNode(std.gl._Node* node, uint flags)
    {
        DestructFieldNode(node);
        if ((flags & 1U) != 0U) {
            delete((void*)node);
        }
        void* result = (void*)node;
        return result;
    }

    internal static unsafe void DestructFieldNode(std.gl._Node* node)
    {
        // The CMimeField occupies the node from offset 8, after the node's two 4-byte links.
        MimeFieldDestruct((CMimeField*)((nint)node + 8));
    }

    /// <summary>
    /// Returns -22 when not validated. Otherwise it passes the error text request on to the PDF
    /// exception holder and returns its result.
    /// </summary>
    internal static unsafe int dmtGetLastPdfError(int fDisplayErrorInfo, sbyte* szLastErrorDesc)
    {
        int c;
        if (!fIsValidated) {
            c = -22;
        }
        else {
            // Any non-zero flag is narrowed to exactly 1 before it is passed on, so for example 5
            // becomes 1.
            if (fDisplayErrorInfo == 0) {
                fDisplayErrorInfo = 0;
            }
            else {
                fDisplayErrorInfo = 1;
            }
            c = GlobalTaltetecPdfException.GetLastPdfError(fDisplayErrorInfo, szLastErrorDesc);
        }
        return c;
    }

    /// <summary>
    /// Validates inputs (-22 when not validated, -2 for a null original or signature file name),
    /// then runs a size-dependent verification and maps its outcome to a return code.
    /// </summary>
    internal static unsafe int dmtVerifySignedFileDetachedSign(int hDmt, sbyte* szOriginalFileName, sbyte* szSignFileName, uint dwIndex, sbyte* outCertificateFile, sbyte* outXMLCertificateFileInfo)
    {
        int c;
        if (!fIsValidated) {
            c = -22;
        }
        else {
            if (szOriginalFileName == null) {
                c = -2;
            }
            else {
                if (szSignFileName == null) {
                    c = -2;
                }
                else {
                    // Both error globals are cleared first, so values from an earlier call cannot
                    // leak into this call's result.
                    dmtLastError = 0U;
                    dmtTaltetecLastError = 0;
                    uint fileSize = DSIGetFileSize(szOriginalFileName);
                    // Originals smaller than 51200000 bytes go to the normal-file routine; files
                    // of that size or larger go to the large-file routine.
                    if (fileSize < 51200000U) {
                        dmtTaltetecLastError = dmtVerifySignedFileDetachedSign_NormalFile(hDmt, szOriginalFileName, szSignFileName, dwIndex, outCertificateFile, outXMLCertificateFileInfo);
                    }
                    else {
                        dmtTaltetecLastError = dmtVerifySignedFileDetachedSign_LargeFile(hDmt, szOriginalFileName, szSignFileName, dwIndex, outCertificateFile, outXMLCertificateFileInfo);
                    }
                    // A zero result from the chosen routine is success, and the function returns
                    // 0.
                    if (dmtTaltetecLastError == 0) {
                        c = 0;
                    }
                    else {
                        // On failure, any pending Win32 error code is captured into dmtLastError.
                        // If GetLastError is 0, dmtLastError keeps the 0 set above.
                        if (GetLastError() != 0U) {
                            if (dmtTaltetecLastError == 0) {
                                dmtLastError = GetLastError();
                                dmtTaltetecLastError = -1;
                            }
                            else {
                                dmtLastError = GetLastError();
                            }
                        }
                        // With a captured Win32 code, SetLastError restores it before returning,
                        // so a caller's GetLastError still sees it. For example, routine code -5
                        // with Win32 error 2 returns -5 and leaves 2 as the last error.
                        if (dmtLastError != 0U) {
                            if (dmtTaltetecLastError == 0) {
                                SetLastError(dmtLastError);
                                c = -1;
                            }
                            else {
                                SetLastError(dmtLastError);
                                c = dmtTaltetecLastError;
                            }
                        }
                        else {
                            if (dmtTaltetecLastError != 0) {
                                c = dmtTaltetecLastError;
                            }
                            else {
                                c = -13;
                            }
                        }
                    }
                }
            }
        }
        return c;
    }

    internal static unsafe long MakeGmTime(tm* _Tm)
    {
        long c = _mkgmtime64(_Tm);
        return c;
    }

    /// <summary>
    /// Maps the smart-card lookup result to a public code. Values below -1 are errors passed
    /// through unchanged, -1 (not found) becomes 0, and a zero-based position becomes one-based.
    /// </summary>
    internal static unsafe int dmtSearchCertonCard(sbyte* szCspLibraryPath, sbyte* szCertificateName, sbyte* szCertificateSerialNumber)
    {
        int found;
        int result;
        if (!fIsValidated) {
            result = -22;
        }
        else {
            found = CheckCertNamePresentOnSmartCard(szCspLibraryPath, szCertificateName, szCertificateSerialNumber);
            if (found < -1) {
                result = found;
            }
            else {
                if (found == -1) {
                    result = 0;
                }
                else {
                    // Example: a certificate found at position 2 returns 3, so 0 can stay reserved
                    // for "not found".
                    result = found + 1;
                }
            }
        }
        return result;
    }

    /// <summary>
    /// After the validation check, the slot- and index-based lookup result is returned unchanged.
    /// </summary>
    internal static unsafe int dmtSearchCertandSnOnCardBySlotId(sbyte* szCspLibraryPath, int islotId, int iCertIndex, sbyte* szCertificateName, sbyte* szCertificateSerialNumber)
    {
        int c;
        if (!fIsValidated) {
            c = -22;
        }
        else {
            int found = CheckNameandSNOnSmartCard(szCspLibraryPath, islotId, iCertIndex, szCertificateName, szCertificateSerialNumber);
            c = found;
        }
        return c;
    }

    /// <summary>
    /// Releases the buffer at offset 16 first, then the module handle at offset 12. Each field is
    /// zeroed after release, so a second call finds zeros and skips both steps. Returns 0 on every
    /// path.
    /// </summary>
    internal static unsafe int UnloadCspLibrary(DMTOBJ* objData)
    {
        if (*(int*)((nint)objData + 16) != 0) {
            dmtFree((void*)*(int*)((nint)objData + 16));
            *(int*)((nint)objData + 16) = 0;
        }
        if (*(int*)((nint)objData + 12) != 0) {
            FreeLibrary((HINSTANCE__*)*(int*)((nint)objData + 12));
            *(int*)((nint)objData + 12) = 0;
        }
        return 0;
    }

    internal static unsafe int CompareString(uint Locale, uint dwCmpFlags, sbyte* lpString1, int cchCount1, sbyte* lpString2, int cchCount2)
    {
        return CompareStringA(Locale, dwCmpFlags, lpString1, cchCount1, lpString2, cchCount2);
    }

    /// <summary>
    /// Parses an unsigned decimal at buf into *dest and returns the position after the digits. It
    /// returns null when the first byte is not a digit or the value falls outside [llim, ulim]; in
    /// that case *dest is not written.
    /// </summary>
    internal static unsafe byte* ParseNumber(byte* buf, int* dest, uint llim, uint ulim)
    {
        uint value = 0U;
        byte ch;
        byte* result;
        uint rulim = ulim;
        ch = *buf;
        // A leading non-digit fails at once, so an empty or signed number is rejected.
        if (ch < 48 | ch > 57) {
            result = null;
        }
        else {
            // Digit intake stops at a non-digit, when one more digit would push value*10 past
            // ulim, or when rulim runs out. Example with ulim 59 and "123": 1 then 12, and rulim
            // reaches 0, so 12 is returned with buf at '3'. With "75" the check 70 > 59 stops
            // after 7.
            do {
                value = value * 10U;
                value = value + (uint)((uint)ch - 48U);
                // Dividing rulim by 10 on each digit caps the digit count at the number of digits
                // in ulim. This also bounds value, so value*10 stays within uint range.
                rulim = rulim / 10U;
                buf = (byte*)((nint)buf + 1);
                ch = *buf;
            } while (value * 10U <= ulim & rulim != 0U & ch >= 48 & ch <= 57);
            // The range check applies to the digits actually consumed, so a prefix like 7 from
            // "75" is accepted if it lies within the limits.
            if (value < llim | value > ulim) {
                result = null;
            }
            else {
                *dest = (int)value;
                result = buf;
            }
        }
        return result;
    }

    /// <summary>
    /// Matches bp against the count names in n1, then against the count names in n2 with the index
    /// restarting at 0. On a match, *tgt gets the index within the matching list and the return is
    /// bp advanced past the matched name. If nothing matches, it returns null and leaves *tgt
    /// alone.
    /// </summary>
    internal static unsafe byte* FindString(byte* bp, int* tgt, sbyte** n1, sbyte** n2, int count)
    {
        while (n1 != null) {
            for (int index = 0; index < count; index++) {
                uint length = (uint)strlen(*n1);
                // Flag 1 asks CompareStringA to ignore case, and a return of 2 means the strings
                // are equal. Only as many bytes of bp as the candidate's own length are compared,
                // so "Mon" matches "Monday".
                if (CompareString(1024U, 1U, *n1, (int)length, (sbyte*)bp, (int)length) == 2) {
                    *tgt = index;
                    return (byte*)((nint)bp + (int)length);
                }
                n1 = (sbyte**)((nint)n1 + 4);
            }
            // The second list is tried once; clearing n2 makes the loop end after it. If n2 is
            // null, only n1 is searched.
            n1 = n2;
            n2 = null;
        }
        return null;
    }

    internal static unsafe tm* GmTime(long* _Time)
    {
        tm* c = _gmtime64(_Time);
        return c;
    }

    /// <summary>
    /// Reads the first word of the aux block, which holds the owning container's address.
    /// </summary>
    internal static unsafe std._Container_base_aux* GetAuxContainer(std._Aux_cont* self)
    {
        std._Container_base_aux* container = (std._Container_base_aux*)*(int*)self;
        return container;
    }

    /// <summary>
    /// The iterator's first word is set to the container's first word, the aux pointer that
    /// GetAuxContainer later follows back to the list.
    /// </summary>
    internal static unsafe void AdoptContainer(std._Iterator_base_aux* self, std._Container_base_aux* _Pcont)
    {
        *(int*)self = *(int*)_Pcont;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool SameContainer(std._Iterator_base_aux* self, std._Iterator_base_aux* _Other)
    {
        bool same = *(int*)self == *(int*)_Other;
        return same;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool HasContainer(std._Iterator_base_aux* self)
    {
        bool has = *(int*)self != 0;
        return has;
    }

    /// <summary>
    /// A CMimeField is three consecutive strings: name at offset 0, value at 28, charset at 56.
    /// </summary>
    internal static unsafe void SetFieldName(CMimeField* self, sbyte* pszName)
    {
        BasicStringAssign((std.cc*)self, pszName);
    }

    internal static unsafe sbyte* GetFieldName(CMimeField* self)
    {
        sbyte* name = (sbyte*)BasicStringData((std.cc*)self);
        return name;
    }

    internal static unsafe void SetFieldValue(CMimeField* self, sbyte* pszValue)
    {
        BasicStringAssign((std.cc*)((nint)self + 28), pszValue);
    }

    internal static unsafe void SetFieldCharset(CMimeField* self, sbyte* pszCharset)
    {
        BasicStringAssign((std.cc*)((nint)self + 56), pszCharset);
    }

    internal static unsafe std.fz* GetFieldList(CMimeHeader* self)
    {
        std.fz* list = (std.fz*)((nint)self + 4);
        return list;
    }

    /// <summary>
    /// Copies name, value and charset one by one into the existing strings of self and returns
    /// self, like an assignment operator.
    /// </summary>
    internal static unsafe CMimeField* CopyField(CMimeField* self, CMimeField* other)
    {
        BasicStringAssign((std.cc*)self, (std.cc*)other);
        BasicStringAssign((std.cc*)((nint)self + 28), (std.cc*)((nint)other + 28));
        BasicStringAssign((std.cc*)((nint)self + 56), (std.cc*)((nint)other + 56));
        CMimeField* result = self;
        return result;
    }

    /// <summary>
    /// The four header setters below differ only in the field name they pass to
    /// MimeHeaderSetFieldValue.
    /// </summary>
    internal static unsafe void SetContentTypeHeader(CMimeHeader* self, sbyte* pszValue, sbyte* pszCharset)
    {
        MimeHeaderSetFieldValue(self, ContentTypeFieldName(), pszValue, pszCharset);
    }

    internal static unsafe void SetTransferEncodingHeader(CMimeHeader* self, sbyte* pszValue)
    {
        // Transfer encoding takes no charset, so a null charset is passed.
        MimeHeaderSetFieldValue(self, TransferEncodingFieldName(), pszValue, (sbyte*)0L);
    }

    internal static unsafe void SetDispositionHeader(CMimeHeader* self, sbyte* pszValue, sbyte* pszCharset)
    {
        MimeHeaderSetFieldValue(self, DispositionFieldName(), pszValue, pszCharset);
    }

    internal static unsafe void SetDescriptionHeader(CMimeHeader* self, sbyte* pszValue, sbyte* pszCharset)
    {
        MimeHeaderSetFieldValue(self, DescriptionFieldName(), pszValue, pszCharset);
    }

    /// <summary>
    /// The length is stored as a signed int at offset 36 and returned reinterpreted as unsigned;
    /// the data pointer is at offset 32.
    /// </summary>
    internal static unsafe uint GetContentLength(CMimeBody* self)
    {
        int length = *(int*)((nint)self + 36);
        uint result = (uint)length;
        return result;
    }

    internal static unsafe byte* GetContent(CMimeBody* self)
    {
        byte* content = (byte*)*(int*)((nint)self + 32);
        return content;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool IsText(CMimeBody* self)
    {
        // MimeHeaderGetMediaType returning 0 is what classes the body as text.
        bool isText = MimeHeaderGetMediaType((CMimeHeader*)self) == 0U;
        return isText;
    }

    internal static unsafe void DestroyXmlReaderPtr(ATL.hi* self)
    {
        ReleaseXmlReaderComPtrBase((ATL.hj*)self);
    }

    /// <summary>
    /// Returns the start of tab-separated field number iFieldNumber (counted from 0) and writes its
    /// length to *dwFieldLen. Null buffer or zero length returns null with length 0.
    /// </summary>
    internal static unsafe byte* GetDataField(byte* pDataBuffer, uint dwDataLen, uint* dwFieldLen, uint iFieldNumber)
    {
        int fieldIndex;
        byte* result;
        byte* fieldStart = pDataBuffer;
        fieldIndex = 0;
        *(int*)dwFieldLen = 0;
        if (pDataBuffer != null && dwDataLen != 0U) {
            for (uint i = 0U; i < dwDataLen; i++) {
                byte current = *pDataBuffer;
                pDataBuffer = pDataBuffer + 1;
                // Example for "ab\tcd\tef" and field 1: the first tab moves fieldStart to 'c',
                // sets the index to 1 and length to -1, and the increment after it brings length
                // to 0. "cd" counts 2, and the second tab matches index 1 and stops, so the result
                // is 'c' with length 2.
                if (current == 9) {
                    if (fieldIndex == (int)iFieldNumber) {
                        break;
                    }
                    // The length restarts at -1 because the shared increment below runs for this
                    // tab too, leaving 0 for the new field.
                    fieldStart = pDataBuffer;
                    fieldIndex = fieldIndex + 1;
                    *(int*)dwFieldLen = -1;
                }
                *(int*)dwFieldLen = *(int*)dwFieldLen + 1;
            }
            // If the requested field lies beyond the last tab, the loop runs to the end and the
            // last field is returned with its length. For the buffer above with field 5, that is
            // "ef" with length 2.
            result = fieldStart;
        }
        else {
            result = null;
        }
        return result;
    }

    /// <summary>
    /// Replaces the global proxy settings. The port is stored first, and every earlier string is
    /// freed and nulled before the new input is looked at. Returns 0 on every path.
    /// </summary>
    internal static unsafe int dmtSetProxy(sbyte* szProxy, short nProxyPort, sbyte* szProxyLogin, sbyte* szProxyPassword)
    {
        g_nProxyPort = nProxyPort;
        if (g_szProxy != null) {
            dmtFree((void*)g_szProxy);
            g_szProxy = null;
        }
        if (g_szProxyLogin != null) {
            dmtFree((void*)g_szProxyLogin);
            g_szProxyLogin = null;
        }
        if (g_szProxyPassword != null) {
            dmtFree((void*)g_szProxyPassword);
            g_szProxyPassword = null;
        }
        int c;
        // A null or empty proxy name leaves all three strings cleared, so a login or password
        // given with it is not kept.
        if (szProxy == null) {
            c = 0;
        }
        else {
            if (strlen(szProxy) == 0U) {
                c = 0;
            }
            else {
                // Each non-empty argument is copied into its own dmtAlloc buffer sized to the
                // string plus its terminator. An empty login or password stays null.
                if (szProxy != null && strlen(szProxy) > 0U) {
                    g_szProxy = (sbyte*)dmtAlloc((uint)(strlen(szProxy) + 1));
                    strcpy(g_szProxy, szProxy);
                }
                if (szProxyLogin != null && strlen(szProxyLogin) > 0U) {
                    g_szProxyLogin = (sbyte*)dmtAlloc((uint)(strlen(szProxyLogin) + 1));
                    strcpy(g_szProxyLogin, szProxyLogin);
                }
                if (szProxyPassword != null && strlen(szProxyPassword) > 0U) {
                    g_szProxyPassword = (sbyte*)dmtAlloc((uint)(strlen(szProxyPassword) + 1));
                    strcpy(g_szProxyPassword, szProxyPassword);
                }
                c = 0;
            }
        }
        return c;
    }

    /// <summary>
    /// Bit 1 of flags decides whether the part is freed after DestructBodyPart runs.
    /// </summary>
    internal static unsafe void* DeleteBodyPart(CMIMEBODYPART* part, uint flags)
    {
        DestructBodyPart(part);
        if ((flags & 1U) != 0U) {
            delete((void*)part);
        }
        void* result = (void*)part;
        return result;
    }

    /// <summary>
    /// Decodes Data with a codec chosen by the Encoding name and returns a new buffer holding the
    /// output. It returns null when no codec exists for that name or the output is empty. The codec
    /// is deleted on both paths after creation.
    /// </summary>
    internal static unsafe sbyte* DecodeData(void* Data, uint DataDim, sbyte* Encoding, uint* DecodedDataDim)
    {
        uint size;
        sbyte* result;
        CMimeCodeBase* codec = CreateCodeObject(Encoding);
        if (codec == null) {
            result = null;
        }
        else {
            InitMimeCodeBase(codec, (sbyte*)Data, DataDim, false);
            size = CodecGetOutputLength(codec);
            // On empty output, *DecodedDataDim is not written, so callers must check for null
            // before reading it.
            if (size == 0U) {
                delete((void*)codec);
                result = null;
            }
            else {
                // The buffer is sized exactly to the decoded length and is not freed here; the
                // caller takes ownership of it.
                sbyte* buffer = (sbyte*)NewBuffer(size);
                CodecGetOutput(codec, (byte*)buffer, size);
                delete((void*)codec);
                *(int*)DecodedDataDim = (int)size;
                result = buffer;
            }
        }
        return result;
    }

    /// <summary>
    /// Starts the wrapper holding a null stream pointer; the nNull argument has no effect on the
    /// value stored.
    /// </summary>
    internal static unsafe ATL.cb* InitStreamComPtr(ATL.cb* self, int nNull)
    {
        InitComPtrBase((ATL.cj*)self, nNull);
        return self;
    }

    /// <summary>
    /// Reassigns only when the stored pointer differs. Assigning the same stream returns the
    /// current pointer without going through ComPtrAssign.
    /// </summary>
    internal static unsafe IStream* AssignStream(ATL.cb* self, IStream* lp)
    {
        IStream* result;
        if (ComPtrDiffers((ATL.cj*)self, lp)) {
            result = (IStream*)ComPtrAssign((IUnknown**)self, (IUnknown*)lp);
        }
        else {
            result = GetStreamPtr((ATL.cj*)self);
        }
        return result;
    }

    /// <summary>
    /// begin() is the node after the sentinel. On an empty list that is the sentinel itself, so
    /// begin equals end.
    /// </summary>
    internal static unsafe std.fz.gb* FieldListBegin(std.fz* self, std.fz.gb* result)
    {
        std.gl._Node* head = (std.gl._Node*)*(int*)((nint)self + 20);
        InitFieldIterator(result, (std.gl._Node*)*(int*)GlNodeLeft(head), self);
        return result;
    }

    /// <summary>
    /// end() is an iterator on the sentinel node at list offset 20.
    /// </summary>
    internal static unsafe std.fz.gb* FieldListEnd(std.fz* self, std.fz.gb* result)
    {
        InitFieldIterator(result, (std.gl._Node*)*(int*)((nint)self + 20), self);
        return result;
    }

    internal static unsafe CMimeField* DerefFieldIterator(std.fz.gb* self)
    {
        CMimeField* field = GetFieldAtIterator((std.fz.ga*)self);
        return field;
    }

    internal static unsafe std.fz.ga* ResetFieldIterator(std.fz.ga* self)
    {
        InitFieldIteratorBase((std.gp*)self);
        *(int*)((nint)self + 4) = 0;
        return self;
    }

    /// <summary>
    /// Checked dereference: it reports an iterator with no container, or one positioned on the
    /// sentinel, and then returns the CMimeField stored inline in the current node.
    /// </summary>
    internal static unsafe CMimeField* GetFieldAtIterator(std.fz.ga* self)
    {
        if (!HasContainer((std._Iterator_base_aux*)self)) {
            _invalid_parameter_noinfo();
        }
        // Compares the current node with the owning list's sentinel, reached through the
        // iterator's stored aux pointer and the list's offset 20.
        if (*(int*)((nint)self + 4) == *(int*)((nint)GetAuxContainer((std._Aux_cont*)*(int*)self) + 20)) {
            _invalid_parameter_noinfo();
        }
        CMimeField* field = GetNodeField((std.gl._Node*)*(int*)((nint)self + 4));
        return field;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool FieldIteratorsDiffer(std.fz.ga* self, std.fz.ga* _Right)
    {
        bool differ = !FieldIteratorsEqual(self, _Right);
        return differ;
    }

    internal static unsafe std.gc.ge* BodyListBegin(std.gc* self, std.gc.ge* result)
    {
        std.gm._Node* head = (std.gm._Node*)*(int*)((nint)self + 20);
        InitBodyIterator(result, (std.gm._Node*)*(int*)GmNodeLeft(head), self);
        return result;
    }

    internal static unsafe std.gc.ge* BodyListEnd(std.gc* self, std.gc.ge* result)
    {
        InitBodyIterator(result, (std.gm._Node*)*(int*)((nint)self + 20), self);
        return result;
    }

    /// <summary>
    /// Same checks as GetFieldAtIterator. It returns the address of the stored CMimeBody pointer,
    /// not the body itself.
    /// </summary>
    internal static unsafe CMimeBody** DerefBodyIterator(std.gc.gd* self)
    {
        if (!HasContainer((std._Iterator_base_aux*)self)) {
            _invalid_parameter_noinfo();
        }
        if (*(int*)((nint)self + 4) == *(int*)((nint)GetAuxContainer((std._Aux_cont*)*(int*)self) + 20)) {
            _invalid_parameter_noinfo();
        }
        CMimeBody** body = GetNodeBody((std.gm._Node*)*(int*)((nint)self + 4));
        return body;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool BodyIteratorsDiffer(std.gc.gd* self, std.gc.gd* _Right)
    {
        bool differ = !BodyIteratorsEqual(self, _Right);
        return differ;
    }

    internal static unsafe ATL.hi* InitXmlReaderPtr(ATL.hi* self, int nNull)
    {
        InitXmlReaderComPtrBase((ATL.hj*)self, nNull);
        return self;
    }

    internal static unsafe IXmlReader** GetXmlReaderAddress(ATL.hj* self)
    {
        IXmlReader** address = (IXmlReader**)self;
        return address;
    }

    /// <summary>
    /// Reads the stored interface pointer directly; no reference count changes in this method.
    /// </summary>
    internal static unsafe ATL.hk* GetXmlReaderNoAddRef(ATL.hj* self)
    {
        ATL.hk* reader = (ATL.hk*)*(int*)self;
        return reader;
    }

    internal static unsafe std.gp* InitFieldIteratorBase(std.gp* self)
    {
        InitIteratorBase((std.gr*)self);
        return self;
    }

    internal static unsafe std.gr* InitIteratorBase(std.gr* self)
    {
        InitIteratorBaseAux((std._Iterator_base_aux*)self);
        return self;
    }

    /// <summary>
    /// Zeroes the stored interface pointer; nNull is ignored.
    /// </summary>
    internal static unsafe ATL.cj* InitComPtrBase(ATL.cj* self, int nNull)
    {
        *(int*)self = 0;
        return self;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ComPtrDiffers(ATL.cj* self, IStream* pT)
    {
        bool differ = !ComPtrEquals(self, pT);
        return differ;
    }

    internal static unsafe CMimeField* GetNodeField(std.gl._Node* _Pnode)
    {
        CMimeField* field = (CMimeField*)((nint)_Pnode + 8);
        return field;
    }

    internal static unsafe std.fz.gb* InitFieldIterator(std.fz.gb* self, std.gl._Node* _Pnode, std.fz* _Plist)
    {
        InitFieldIteratorAt((std.fz.ga*)self, _Pnode, _Plist);
        return self;
    }

    /// <summary>
    /// Positions a new iterator on _Pnode and binds it to _Plist. A null list is reported, and the
    /// container then comes from reading through that null pointer.
    /// </summary>
    internal static unsafe std.fz.ga* InitFieldIteratorAt(std.fz.ga* self, std.gl._Node* _Pnode, std.fz* _Plist)
    {
        InitFieldIteratorBase((std.gp*)self);
        *(int*)((nint)self + 4) = (int)_Pnode;
        if (_Plist == null) {
            _invalid_parameter_noinfo();
        }
        AdoptContainer((std._Iterator_base_aux*)self, (std._Container_base_aux*)_Plist);
        return self;
    }

    /// <summary>
    /// Moves to the next node through the link GlNodeLeft returns. Stepping from end() is reported
    /// before the move.
    /// </summary>
    internal static unsafe std.fz.ga* AdvanceFieldIterator(std.fz.ga* self)
    {
        if (!HasContainer((std._Iterator_base_aux*)self)) {
            _invalid_parameter_noinfo();
        }
        if (*(int*)((nint)self + 4) == *(int*)((nint)GetAuxContainer((std._Aux_cont*)*(int*)self) + 20)) {
            _invalid_parameter_noinfo();
        }
        *(int*)((nint)self + 4) = *(int*)GlNodeLeft((std.gl._Node*)*(int*)((nint)self + 4));
        std.fz.ga* result = self;
        return result;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool FieldIteratorsEqual(std.fz.ga* self, std.fz.ga* _Right)
    {
        // Iterators from different lists, or one with no container, are reported. Equality is
        // decided only by node address at offset 4.
        if (!HasContainer((std._Iterator_base_aux*)self) | !SameContainer((std._Iterator_base_aux*)self, (std._Iterator_base_aux*)_Right)) {
            _invalid_parameter_noinfo();
        }
        bool equal = *(int*)((nint)self + 4) == *(int*)((nint)_Right + 4);
        return equal;
    }

    internal static unsafe CMimeBody** GetNodeBody(std.gm._Node* _Pnode)
    {
        CMimeBody** body = (CMimeBody**)((nint)_Pnode + 8);
        return body;
    }

    internal static unsafe std.gc.ge* InitBodyIterator(std.gc.ge* self, std.gm._Node* _Pnode, std.gc* _Plist)
    {
        InitBodyIteratorAt((std.gc.gd*)self, _Pnode, _Plist);
        return self;
    }

    internal static unsafe std.gc.gd* AdvanceBodyIterator(std.gc.gd* self)
    {
        if (!HasContainer((std._Iterator_base_aux*)self)) {
            _invalid_parameter_noinfo();
        }
        if (*(int*)((nint)self + 4) == *(int*)((nint)GetAuxContainer((std._Aux_cont*)*(int*)self) + 20)) {
            _invalid_parameter_noinfo();
        }
        *(int*)((nint)self + 4) = *(int*)GmNodeLeft((std.gm._Node*)*(int*)((nint)self + 4));
        std.gc.gd* result = self;
        return result;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool BodyIteratorsEqual(std.gc.gd* self, std.gc.gd* _Right)
    {
        if (!HasContainer((std._Iterator_base_aux*)self) | !SameContainer((std._Iterator_base_aux*)self, (std._Iterator_base_aux*)_Right)) {
            _invalid_parameter_noinfo();
        }
        bool equal = *(int*)((nint)self + 4) == *(int*)((nint)_Right + 4);
        return equal;
    }

    internal static unsafe ATL.hj* InitXmlReaderComPtrBase(ATL.hj* self, int nNull)
    {
        *(int*)self = 0;
        return self;
    }

    [return: MarshalAs(UnmanagedType.U1)]
    internal static unsafe bool ComPtrEquals(ATL.cj* self, IStream* pT)
    {
        // The stored 32-bit value is zero-extended to pointer width before it is compared with pT.
        bool equal = !((nint)(nuint)(uint)(*(int*)self) != (nint)pT);
        return equal;
    }

    internal static unsafe std.gl._Node* GetFieldIteratorNode(std.fz.ga* self)
    {
        std.gl._Node* node = (std.gl._Node*)*(int*)((nint)self + 4);
        return node;
    }

    /// <summary>
    /// Body-list counterpart of InitFieldIteratorAt, using InitIteratorGq for the base part.
    /// </summary>
    internal static unsafe std.gc.gd* InitBodyIteratorAt(std.gc.gd* self, std.gm._Node* _Pnode, std.gc* _Plist)
    {
        InitIteratorGq((std.gq*)self);
        *(int*)((nint)self + 4) = (int)_Pnode;
        if (_Plist == null) {
            _invalid_parameter_noinfo();
        }
        AdoptContainer((std._Iterator_base_aux*)self, (std._Container_base_aux*)_Plist);
        return self;
    }

    internal static unsafe uint FieldListMaxSize(std.fz* self)
    {
        uint maxSize = FieldAllocatorMaxSize((std.gf*)((nint)self + 16));
        return maxSize;
    }

    internal static unsafe void ConstructField(std.gf* self, CMimeField* _Ptr, CMimeField* _Val)
    {
        CopyConstructField(_Ptr, _Val);
    }

    /// <summary>
    /// Returns a fixed element limit. The branch below guarantees a result of at least 1 even if
    /// the constant were 0.
    /// </summary>
    internal static unsafe uint FieldAllocatorMaxSize(std.gf* self)
    {
        uint count;
        uint result;
        count = 51130563U;
        if (count > 0U) {
            result = count;
        }
        else {
            result = 1U;
        }
        return result;
    }

    internal static unsafe int DeleteFile(sbyte* lpFileName)
    {
        return DeleteFileA(lpFileName);
    }

    internal static unsafe int SendMessage(HWND__* hWnd, uint Msg, uint wParam, int lParam)
    {
        return SendMessageA(hWnd, Msg, wParam, lParam);
    }

    internal static unsafe tm* LocalTime(long* _Time)
    {
        tm* c = _localtime64(_Time);
        return c;
    }

    internal static unsafe long CurrentTime(long* _Time)
    {
        long c = _time64(_Time);
        return c;
    }

    /// <summary>
    /// Stores the current result of efx in dhf.
    /// </summary>
    internal static unsafe void RefreshCachedTime()
    {
        System.DateTime value = efx();
        dhf = value;
    }

    /// <summary>
    /// Sets up the trace object: the per-process window flag at offset 4, the size limit at 272,
    /// the target at 276 and a done flag at 280 set last.
    /// </summary>
    internal static unsafe void InitTraceMaker(CTraceMaker* self, sbyte* pszFile, uint dwSize, enumTraceTarget target, [MarshalAs(UnmanagedType.U1)] bool bWndPerProcess)
    {
        *(bool*)((nint)self + 4) = bWndPerProcess;
        *(int*)((nint)self + 272) = 1048576;
        // dwSize counts mebibytes clamped to 1..10: 0 or 1 gives 1048576, 3 gives 3145728, and 12
        // gives 10485760.
        if (dwSize <= 1U) {
            *(int*)((nint)self + 272) = 1048576;
        }
        else if (dwSize <= 2U) {
            *(int*)((nint)self + 272) = 2097152;
        }
        else if (dwSize <= 3U) {
            *(int*)((nint)self + 272) = 3145728;
        }
        else if (dwSize <= 4U) {
            *(int*)((nint)self + 272) = 4194304;
        }
        else if (dwSize <= 5U) {
            *(int*)((nint)self + 272) = 5242880;
        }
        else if (dwSize <= 6U) {
            *(int*)((nint)self + 272) = 6291456;
        }
        else if (dwSize <= 7U) {
            *(int*)((nint)self + 272) = 7340032;
        }
        else if (dwSize <= 8U) {
            *(int*)((nint)self + 272) = 8388608;
        }
        else if (dwSize <= 9U) {
            *(int*)((nint)self + 272) = 9437184;
        }
        else {
            *(int*)((nint)self + 272) = 10485760;
        }
        // An out-of-range target falls back to file tracing, so the switch below matches one of
        // its three cases.
        if (target < enumTraceTarget.ttFile | target > enumTraceTarget.ttFileAndWindow) {
            target = enumTraceTarget.ttFile;
        }
        // File targets copy the path when one is given, window targets create the trace window,
        // and the combined target does both.
        switch (target)
        {
            case enumTraceTarget.ttFile:
                *(int*)((nint)self + 276) = (int)target;
                if (pszFile != null) {
                    // The file name is copied into the fixed 260-byte buffer at offset 12 and
                    // truncated to fit.
                    CopyTracePath((sbyte*)((nint)self + 12), pszFile);
                }
                break;
            case enumTraceTarget.ttWindow:
                *(int*)((nint)self + 276) = (int)target;
                CreateTraceWindow(self);
                break;
            case enumTraceTarget.ttFileAndWindow:
                *(int*)((nint)self + 276) = (int)target;
                if (pszFile != null) {
                    CopyTracePath((sbyte*)((nint)self + 12), pszFile);
                }
                CreateTraceWindow(self);
                break;
        }
        *(bool*)((nint)self + 280) = true;
    }

    /// <summary>
    /// Copies at most 259 characters and then writes the terminator. A 300-character path keeps its
    /// first 259 characters with a 0 at dest[259].
    /// </summary>
    private static unsafe void CopyTracePath(sbyte* dest, sbyte* src)
    {
        int i = 0;
        for (; i < 259 && src[i] != 0; i++) {
            dest[i] = src[i];
        }
        dest[i] = 0;
    }

    internal static unsafe uint FormatMessage(uint dwFlags, void* lpSource, uint dwMessageId, uint dwLanguageId, sbyte* lpBuffer, uint nSize, sbyte** Arguments)
    {
        return FormatMessageA(dwFlags, lpSource, dwMessageId, dwLanguageId, lpBuffer, nSize, Arguments);
    }

    internal static unsafe int GetClassName(HWND__* hWnd, sbyte* lpClassName, int nMaxCount)
    {
        return GetClassNameA(hWnd, lpClassName, nMaxCount);
    }

    /// <summary>
    /// The size is 8 bytes for the blob's own header (length at offset 0 and data pointer at offset
    /// 4) plus its data. For example, 100 data bytes give 108.
    /// </summary>
    internal static unsafe uint DerBlobSerializedSize(INFO_DER_BLOB* self)
    {
        uint size = 8U;
        size = size + (uint)*(int*)self;
        return size;
    }

    internal static unsafe void CopyDerBlob(INFO_DER_BLOB* self, INFO_DER_BLOB* @out, byte** nextData)
    {
        *(int*)@out = *(int*)self;
        // A zero-length blob gets a null data pointer and takes no space in the shared area.
        if ((uint)(*(int*)self) > 0U) {
            *(int*)((nint)@out + 4) = *(int*)nextData;
            memcpy((void*)*(int*)((nint)@out + 4), (void*)*(int*)((nint)self + 4), (uint)*(int*)self);
            *(int*)nextData = *(int*)nextData + *(int*)self;
        }
        else {
            *(int*)((nint)@out + 4) = 0;
        }
    }

    /// <summary>
    /// 16 bytes of fixed header plus the two lengths stored at offsets 0 and 8. For example,
    /// lengths 10 and 20 give 46.
    /// </summary>
    internal static unsafe uint DateTimeSerializedSize(DATE_TIME* self)
    {
        uint size = 16U;
        size = size + (uint)*(int*)self;
        size = size + (uint)*(int*)((nint)self + 8);
        return size;
    }
}
