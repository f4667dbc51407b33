/*
 * Provides low-level helpers for signing and MIME code: packing length-prefixed blobs into one
 * caller-allocated block, file-size and extension checks, time conversion, a heap-backed string
 * type, and MIME field and body handling. The blob helpers run size-then-copy: a Get...Size call
 * gives the bytes to allocate, then each Copy call writes its length and data pointer and moves
 * the shared nextData cursor past the copied bytes. Failures are reported through the module's
 * shared last-error fields. CSTDSTRING is a data pointer plus a length. MIME fields keep their
 * name, value and charset strings at fixed offsets and are encoded through a field codec created
 * for each call.
 */
using System;
using System.Runtime.InteropServices;
using System.Xml;
using System.Security.Cryptography.Xml;

namespace ElmeNia;

internal unsafe partial class Module1
{
    internal static void CopyDateTimeFirstBlob(DATE_TIME* dateTime, INFO_DER_BLOB* @out, byte** nextData)
    {
        int* source = (int*)dateTime;
        int* target = (int*)@out;
        target[0] = source[0];
        if ((uint)source[0] > 0)
        {
            target[1] = *(int*)nextData;
            memcpy((void*)target[1], (void*)source[1], (uint)source[0]);
            *(int*)nextData += source[0];
        }
        else
            target[1] = 0;
    }
    /// <summary>
    /// Works like CopyDateTimeFirstBlob but uses ints 2 and 3 of the source. Calling it after the
    /// first copy places both blobs back to back in the block.
    /// </summary>
    internal static void CopyDateTimeSecondBlob(DATE_TIME* dateTime, INFO_DER_BLOB* @out, byte** nextData)
    {
        int* source = (int*)dateTime;
        int* target = (int*)@out;
        target[0] = source[2];
        if ((uint)source[2] > 0)
        {
            target[1] = *(int*)nextData;
            memcpy((void*)target[1], (void*)source[3], (uint)source[2]);
            *(int*)nextData += source[2];
        }
        else
            target[1] = 0;
    }
    /// <summary>
    /// Gives the bytes needed for a TIMESTAMP_ACCURACY plus its three blobs: 24 fixed bytes plus
    /// the lengths at ints 0, 2 and 4. Lengths 2, 0 and 3 give 29. The three Copy calls together
    /// advance nextData by exactly the lengths added here.
    /// </summary>
    internal static uint GetTimestampAccuracySize(TIMESTAMP_ACCURACY* accuracy)
    {
        int* fields = (int*)accuracy;
        uint size = 24;
        size += (uint)fields[0];
        size += (uint)fields[2];
        size += (uint)fields[4];
        return size;
    }
    /// <summary>
    /// Copies the blob described by ints 0 and 1. A zero length gives a null pointer and does not
    /// move the cursor.
    /// </summary>
    internal static void CopyTimestampAccuracyFirstBlob(TIMESTAMP_ACCURACY* accuracy, INFO_DER_BLOB* @out, byte** nextData)
    {
        int* source = (int*)accuracy;
        int* target = (int*)@out;
        target[0] = source[0];
        if ((uint)source[0] > 0)
        {
            target[1] = *(int*)nextData;
            memcpy((void*)target[1], (void*)source[1], (uint)source[0]);
            *(int*)nextData += source[0];
        }
        else
            target[1] = 0;
    }
    /// <summary>
    /// Copies the blob described by ints 2 and 3, using the same cursor rules as the first blob.
    /// </summary>
    internal static void CopyTimestampAccuracySecondBlob(TIMESTAMP_ACCURACY* accuracy, INFO_DER_BLOB* @out, byte** nextData)
    {
        int* source = (int*)accuracy;
        int* target = (int*)@out;
        target[0] = source[2];
        if ((uint)source[2] > 0)
        {
            target[1] = *(int*)nextData;
            memcpy((void*)target[1], (void*)source[3], (uint)source[2]);
            *(int*)nextData += source[2];
        }
        else
            target[1] = 0;
    }
    /// <summary>
    /// Copies the third blob, described by ints 4 and 5, after the other two.
    /// </summary>
    internal static void CopyTimestampAccuracyThirdBlob(TIMESTAMP_ACCURACY* accuracy, INFO_DER_BLOB* @out, byte** nextData)
    {
        int* source = (int*)accuracy;
        int* target = (int*)@out;
        target[0] = source[4];
        if ((uint)source[4] > 0)
        {
            target[1] = *(int*)nextData;
            memcpy((void*)target[1], (void*)source[5], (uint)source[4]);
            *(int*)nextData += source[4];
        }
        else
            target[1] = 0;
    }
    /// <summary>
    /// Gives the size for an OID_NAME_VALUE copy: 24 fixed bytes, the OID length in bytes, and the
    /// name and value lengths doubled because those two are counted in two-byte units. OID 9, name
    /// 4 and value 10 give 24+9+8+20 = 61.
    /// </summary>
    internal static uint GetOidNameValueSize(OID_NAME_VALUE* nameValue)
    {
        int* fields = (int*)nameValue;
        uint size = 24;
        size += (uint)fields[0];
        size += (uint)(fields[2] * 2);
        size += (uint)(fields[4] * 2);
        return size;
    }
    internal static void CopyOidNameValueOidBlob(OID_NAME_VALUE* nameValue, INFO_DER_BLOB* @out, byte** nextData)
    {
        int* source = (int*)nameValue;
        int* target = (int*)@out;
        target[0] = source[0];
        if ((uint)source[0] > 0)
        {
            target[1] = *(int*)nextData;
            memcpy((void*)target[1], (void*)source[1], (uint)source[0]);
            *(int*)nextData += source[0];
        }
        else
            target[1] = 0;
    }
    /// <summary>
    /// The stored length stays in two-byte units, while memcpy and the cursor move by twice that. A
    /// name length of 4 copies 8 bytes.
    /// </summary>
    internal static void CopyOidNameValueNameBlob(OID_NAME_VALUE* nameValue, WINFO_DER_BLOB* @out, byte** nextData)
    {
        int* source = (int*)nameValue;
        int* target = (int*)@out;
        target[0] = source[2];
        if ((uint)source[2] > 0)
        {
            target[1] = *(int*)nextData;
            memcpy((void*)target[1], (void*)source[3], (uint)(source[2] * 2));
            *(int*)nextData += source[2] * 2;
        }
        else
            target[1] = 0;
    }
    /// <summary>
    /// Copies the value using the same unit doubling as CopyOidNameValueNameBlob, so length 10
    /// moves the cursor by 20 bytes.
    /// </summary>
    internal static void CopyOidNameValueValueBlob(OID_NAME_VALUE* nameValue, WINFO_DER_BLOB* @out, byte** nextData)
    {
        int* source = (int*)nameValue;
        int* target = (int*)@out;
        target[0] = source[4];
        if ((uint)source[4] > 0)
        {
            target[1] = *(int*)nextData;
            memcpy((void*)target[1], (void*)source[5], (uint)(source[4] * 2));
            *(int*)nextData += source[4] * 2;
        }
        else
            target[1] = 0;
    }
    /// <summary>
    /// Opens the file for reading with read sharing, and only if it already exists, then closes the
    /// handle after reading the size. If the open fails it returns uint.MaxValue. GetFileSize gets
    /// no high-word pointer, so only the low 32 bits of the size come back.
    /// </summary>
    internal static uint DSIGetFileSize(sbyte* sFileName)
    {
        void* handle;
        uint size;
        handle = CreateFileA(sFileName, 0x80000000, 1, null, 3, 128, null);
        if (new IntPtr(handle) != new IntPtr(-1))
        {
            uint fileSize;
            fileSize = GetFileSize(handle, null);
            CloseHandle(handle);
            size = fileSize;
        }
        else
            size = uint.MaxValue;
        return size;
    }
    /// <summary>
    /// On allocation failure it sets the module error to -4 and returns null. On success the error
    /// field is left as it was.
    /// </summary>
    internal static void* dmtAlloc(uint size)
    {
        void* result;
        void* memory;
        memory = malloc(size);
        if (memory == null)
        {
            dmtDimatekLastError = -4;
            result = null;
        }
        else
            result = memory;
        return result;
    }
    internal static void dmtFree(void* pObj)
    {
        free(pObj);
    }
    /// <summary>
    /// Frees *ppObj and sets it to null, so a second call on the same pointer does nothing.
    /// </summary>
    internal static void dmtNewFree(void** ppObj)
    {
        if (*ppObj != null)
        {
            free(*ppObj);
            *ppObj = null;
        }
    }
    /// <summary>
    /// Compares the last strlen(ext) characters of file with ext, ignoring case, by reversing
    /// duplicates of both and comparing their starts. It returns false when they match and true
    /// when they differ, so "a.XML" with ".xml" gives false. The duplicates are needed because
    /// _strrev reverses in place.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool fCheckExtFile(sbyte* file, sbyte* ext)
    {
        bool result;
        sbyte* extCopy;
        sbyte* fileCopy;
        fileCopy = _strdup(file);
        extCopy = _strdup(ext);
        if (_strnicmp(_strrev(fileCopy), _strrev(extCopy), strlen(ext)) != 0)
        {
            if (fileCopy != null)
                free(fileCopy);
            if (extCopy != null)
                free(extCopy);
            result = true;
        }
        else
        {
            if (fileCopy != null)
                free(fileCopy);
            if (extCopy != null)
                free(extCopy);
            result = false;
        }
        return result;
    }
    /// <summary>
    /// Two copies of file are made because each _strrev call reverses its copy in place, so one
    /// copy cannot serve both tests. The result is false when file ends with ext or with ext2,
    /// ignoring case, and true only when it ends with neither. The second test runs only when the
    /// first does not match.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool fCheckExt2File(sbyte* file, sbyte* ext, sbyte* ext2)
    {
        sbyte* ext2Copy;
        sbyte* extCopy;
        sbyte* fileCopy = _strdup(file);
        bool result;
        sbyte* secondFileCopy = _strdup(file);
        extCopy = _strdup(ext);
        ext2Copy = _strdup(ext2);
        if (_strnicmp(_strrev(fileCopy), _strrev(extCopy), strlen(ext)) != 0)
        {
            if (_strnicmp(_strrev(secondFileCopy), _strrev(ext2Copy), strlen(ext2)) != 0)
            {
                if (fileCopy != null)
                    free(fileCopy);
                if (secondFileCopy != null)
                    free(secondFileCopy);
                if (extCopy != null)
                    free(extCopy);
                if (ext2Copy != null)
                    free(ext2Copy);
                result = true;
            }
            else
            {
                if (fileCopy != null)
                    free(fileCopy);
                if (secondFileCopy != null)
                    free(secondFileCopy);
                if (extCopy != null)
                    free(extCopy);
                if (ext2Copy != null)
                    free(ext2Copy);
                result = false;
            }
        }
        else
        {
            if (fileCopy != null)
                free(fileCopy);
            if (secondFileCopy != null)
                free(secondFileCopy);
            if (extCopy != null)
                free(extCopy);
            if (ext2Copy != null)
                free(ext2Copy);
            result = false;
        }
        return result;
    }
    /// <summary>
    /// Multiplying seconds by 10,000,000 gives 100-ns ticks, and adding 116444736000000000 moves
    /// the epoch from 1970 to the FILETIME epoch of 1601, so t = 0 yields exactly that offset. The
    /// 64-bit result is then split into the low and high 32-bit halves.
    /// </summary>
    internal static void UnixTimeToFileTime(long t, _FILETIME* pft)
    {
        long ticks = t * 10000000L + 116444736000000000L;
        int* parts = (int*)pft;
        parts[0] = (int)ticks;
        parts[1] = (int)(ticks >> 32);
    }
    /// <summary>
    /// Maps 0-9 to '0'-'9' and 10-35 to 'A'-'Z'; larger values give '?'. For example, 11 gives 'B'
    /// and 36 gives '?'.
    /// </summary>
    internal static sbyte digitToChar(uint digit)
    {
        sbyte result;
        if (digit < 10)
            result = (sbyte)(digit + 48);
        else if (digit <= 35)
            result = (sbyte)(digit + 65 - 10);
        else
            result = 63;
        return result;
    }
    /// <summary>
    /// Accepts only the Base64 alphabet, '=' padding, CR, LF and NUL; the first other byte ends the
    /// scan with false. An empty buffer returns true. "QUJD\r\n" passes, while "QU-J" stops at '-'.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool CheckBase64(byte* pbBuffer, uint cbBuffer)
    {
        bool valid = true;
        for (uint index = 0; index < cbBuffer; index++)
        {
            byte value = pbBuffer[index];
            if (value != 43 && value != 47 && value != 61 && (value < 48 || value > 57) && (value < 65 || value > 90) && (value < 97 || value > 122) && value != 13 && value != 10 && value != 0)
                valid = false;
            if (!valid)
                break;
        }
        return valid;
    }
    /// <summary>
    /// Calls KillTimer with ids 0, 1, 2 and so on for a null window, and stops after the first id
    /// whose call reports success.
    /// </summary>
    internal static void kill()
    {
        for (int timerId = 0; ; )
        {
            int currentId = timerId;
            int killed = KillTimer(null, (uint)currentId);
            timerId = timerId + 1;
            if (killed != 0)
                break;
        }
    }
    /// <summary>
    /// Returns -22 without consulting the stored XML exception unless fIsValidated is set. Any
    /// non-zero flag is reduced to 1 before it is passed on.
    /// </summary>
    internal static int dmtGetLastXmlError(int fDisplayErrorInfo,
        sbyte* szLastErrorDesc)
    {
        if (!fIsValidated)
            return -22;
        fDisplayErrorInfo = fDisplayErrorInfo == 0 ? 0 : 1;
        return GlobalDimatekXmlException.GetLastXmlError(fDisplayErrorInfo, szLastErrorDesc);
    }
    /// <summary>
    /// Builds a ds:SignedInfo element with Canonical XML 1.0 canonicalization and the given
    /// signature method. It adds a Reference with URI "", meaning the whole document, that applies
    /// the enveloped-signature transform and carries XmlDocumentBlobHashBase64String as its digest.
    /// Both digests are inserted as given, not computed here. It returns 0 on success.
    /// </summary>
    internal static int BuildSignedInfoXmlDocument(XmlDocument SignedInfoXmlDocument, string SignatureNamespaceURI, string SignatureMethodString, string DigestMethodString, string XmlDocumentBlobHashBase64String, string SignedPropertiesBlobHashBase64String)
    {
        int result;
        try
        {
            XmlElement signedInfo = SignedInfoXmlDocument.CreateElement("ds", "SignedInfo", 
                SignatureNamespaceURI);
            SignedInfoXmlDocument.AppendChild((XmlNode)signedInfo);
            XmlElement canonicalizationMethod = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, 
                "CanonicalizationMethod", signedInfo.NamespaceURI);
            canonicalizationMethod.SetAttribute("Algorithm", 
                "http://www.w3.org/TR/2001/REC-xml-c14n-20010315");
            signedInfo.AppendChild((XmlNode)canonicalizationMethod);
            XmlElement signatureMethod = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, 
                "SignatureMethod", signedInfo.NamespaceURI);
            signatureMethod.SetAttribute("Algorithm", SignatureMethodString);
            signedInfo.AppendChild((XmlNode)signatureMethod);
            XmlElement documentReference = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, "Reference", 
                signedInfo.NamespaceURI);
            documentReference.SetAttribute("URI", "");
            signedInfo.AppendChild((XmlNode)documentReference);
            XmlElement documentTransforms = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, 
                "Transforms", signedInfo.NamespaceURI);
            documentReference.AppendChild((XmlNode)documentTransforms);
            XmlElement documentTransform = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, "Transform", 
                signedInfo.NamespaceURI);
            documentTransform.SetAttribute("Algorithm", 
                "http://www.w3.org/2000/09/xmldsig#enveloped-signature");
            documentTransforms.AppendChild((XmlNode)documentTransform);
            XmlElement documentDigestMethod = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, 
                "DigestMethod", signedInfo.NamespaceURI);
            documentDigestMethod.SetAttribute("Algorithm", DigestMethodString);
            documentReference.AppendChild((XmlNode)documentDigestMethod);
            XmlElement documentDigestValue = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, 
                "DigestValue", signedInfo.NamespaceURI);
            documentReference.AppendChild((XmlNode)documentDigestValue);
            XmlText documentDigestText = SignedInfoXmlDocument.CreateTextNode(XmlDocumentBlobHashBase64String);
            documentDigestValue.AppendChild((XmlNode)documentDigestText);
            // An empty properties hash leaves out the second Reference. Otherwise that Reference
            // points at the element with Id SignedProperties_1, is typed as a SignedProperties
            // reference, uses canonicalization as its only transform, and shares the document
            // reference's digest method.
            if (SignedPropertiesBlobHashBase64String != "")
            {
                XmlElement propertiesReference = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, "Reference", 
                    signedInfo.NamespaceURI);
                propertiesReference.SetAttribute("Type", 
                    "http://uri.etsi.org/01903/v1.3.2#SignedProperties");
                propertiesReference.SetAttribute("URI", "#SignedProperties_1");
                signedInfo.AppendChild((XmlNode)propertiesReference);
                XmlElement propertiesTransforms = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, 
                    "Transforms", signedInfo.NamespaceURI);
                propertiesReference.AppendChild((XmlNode)propertiesTransforms);
                XmlElement propertiesTransform = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, "Transform", 
                    signedInfo.NamespaceURI);
                propertiesTransform.SetAttribute("Algorithm", 
                    "http://www.w3.org/TR/2001/REC-xml-c14n-20010315");
                propertiesTransforms.AppendChild((XmlNode)propertiesTransform);
                XmlElement propertiesDigestMethod = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, 
                    "DigestMethod", signedInfo.NamespaceURI);
                propertiesDigestMethod.SetAttribute("Algorithm", DigestMethodString);
                propertiesReference.AppendChild((XmlNode)propertiesDigestMethod);
                XmlElement propertiesDigestValue = SignedInfoXmlDocument.CreateElement(signedInfo.Prefix, 
                    "DigestValue", signedInfo.NamespaceURI);
                propertiesReference.AppendChild((XmlNode)propertiesDigestValue);
                XmlText propertiesDigestText = SignedInfoXmlDocument.CreateTextNode(SignedPropertiesBlobHashBase64String);
                propertiesDigestValue.AppendChild((XmlNode)propertiesDigestText);
            }
            return 0;
        }
        catch (Exception exception)
        {
            dmtDimatekLastError = -52;
            GlobalDimatekXmlException.dmtDimatekLastXmlException = exception;
        }
        // Folds the Win32 last error into the module error fields: a pending Win32 error with no
        // module error becomes -1. When dmtLastError ends up non-zero, it is re-set through
        // SetLastError before the module code (or -1) is returned.
        if (GetLastError() != 0)
        {
            if (dmtDimatekLastError == 0)
            {
                dmtLastError = GetLastError();
                dmtDimatekLastError = -1;
            }
            else
                dmtLastError = GetLastError();
        }
        if (dmtLastError != 0)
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
        else if (dmtDimatekLastError != 0)
            result = dmtDimatekLastError;
        else
            result = -13;
        return result;
    }
    // Converts a simple XPath expression into an XML signature XPath transform.
    internal static XmlDsigXPathTransform CreateXPathTransform(string XPathString)
    {
        // The expression is wrapped in an XPath element because LoadInnerXml takes the expression
        // from such an element in the node list. SelectNodes(".") yields a list holding just that
        // element.
        XmlDocument document = new XmlDocument();
        XmlElement xpathElement = document.CreateElement("XPath");
        xpathElement.InnerText = XPathString;
        XmlDsigXPathTransform transform = new XmlDsigXPathTransform();
        transform.LoadInnerXml(xpathElement.SelectNodes("."));
        return transform;
    }
    /// <summary>
    /// Copies StdString's text into str through the char* overload. An empty source leaves str
    /// empty.
    /// </summary>
    internal static void StdStringAssign(CSTDSTRING* str, CSTDSTRING* StdString)
    {
        StdStringAssign(str, StdStringGetBuffer(StdString));
    }
    /// <summary>
    /// Int 1 of a CSTDSTRING holds the length without the terminator, and int 0 holds the buffer
    /// pointer.
    /// </summary>
    internal static uint StdStringGetLength(CSTDSTRING* str)
    {
        uint length = (uint)((int*)str)[1];
        return length;
    }
    /// <summary>
    /// Zeroes both fields, so Clear and Assign treat the string as empty and free nothing.
    /// </summary>
    internal static CSTDSTRING* StdStringConstruct(CSTDSTRING* str)
    {
        int* fields = (int*)str;
        fields[0] = 0;
        fields[1] = 0;
        return str;
    }
    internal static void StdStringDestruct(CSTDSTRING* str)
    {
        StdStringClear(str);
    }
    /// <summary>
    /// Deletes the buffer only when one is set and then resets both fields, so clearing an empty
    /// string does nothing further.
    /// </summary>
    internal static void StdStringClear(CSTDSTRING* str)
    {
        int* fields = (int*)str;
        if (fields[0] != 0)
            delete((void*)fields[0]);
        fields[0] = 0;
        fields[1] = 0;
    }
    /// <summary>
    /// Clears first, then allocates length+1 bytes and copies the text with its terminator; a null
    /// String leaves str empty. Because the old buffer is freed before the copy, callers that take
    /// String from str's own buffer first copy it elsewhere, as StdStringAdvance, StdStringAppend
    /// and StdStringExtractToken do.
    /// </summary>
    internal static void StdStringAssign(CSTDSTRING* str, sbyte* String)
    {
        StdStringClear(str);
        if (String != null)
        {
            int* fields = (int*)str;
            fields[1] = (int)strlen(String);
            sbyte* buffer = (sbyte*)@new((uint)(fields[1] + 1));
            fields[0] = (int)buffer;
            strcpy((sbyte*)fields[0], String);
        }
    }
    internal static sbyte* StdStringGetBuffer(CSTDSTRING* str)
    {
        sbyte* buffer;
        int* fields = (int*)str;
        if (fields[0] == 0)
            buffer = null;
        else
            buffer = (sbyte*)fields[0];
        return buffer;
    }
    /// <summary>
    /// Returns a new copy of length+1 bytes, terminator included, which the caller must delete. An
    /// empty string yields null.
    /// </summary>
    internal static sbyte* StdStringDuplicate(CSTDSTRING* str)
    {
        sbyte* buffer;
        buffer = StdStringGetBuffer(str);
        sbyte* copy;
        if (buffer == null)
            copy = null;
        else
        {
            buffer = (sbyte*)@new(StdStringGetLength(str) + 1);
            memcpy(buffer, (void*)((int*)str)[0], StdStringGetLength(str) + 1);
            copy = buffer;
        }
        return copy;
    }
    /// <summary>
    /// The temporary from comStringTrim is deleted after the assign because StdStringAssign keeps
    /// its own copy.
    /// </summary>
    internal static void StdStringTrim(CSTDSTRING* str)
    {
        sbyte* trimmed;
        trimmed = comStringTrim((sbyte*)((int*)str)[0]);
        StdStringAssign(str, trimmed);
        delete(trimmed);
    }
    internal static sbyte* StdStringExtractToken(CSTDSTRING* str, COM_CHARCODE* CharCodes, uint CharCodesNum, [MarshalAs(UnmanagedType.U1)] bool CutString)
    {
        return StdStringExtractToken(str, CharCodes, CharCodesNum, null, CutString);
    }
    /// <summary>
    /// Finds the earliest occurrence of any delimiter in CharCodes, whose 8-byte entries start with
    /// a string pointer, and returns a new copy of the text before it. It returns null when no
    /// delimiter occurs or when any delimiter matches at offset 0. When two delimiters start at the
    /// same offset, the lower index wins, because only a strictly smaller offset replaces the
    /// choice.
    /// </summary>
    internal static sbyte* StdStringExtractToken(CSTDSTRING* str, COM_CHARCODE* CharCodes, uint CharCodesNum, uint* CharCodeFound, [MarshalAs(UnmanagedType.U1)] bool CutString)
    {
        int* fields = (int*)str;
        sbyte* buffer = (sbyte*)fields[0];
        uint position = 0, foundIndex = 0;
        uint index;
        sbyte* rest;
        sbyte* token;
        uint offset;
        sbyte* match;
        bool found = false;
        for (index = 0; index < CharCodesNum; index++)
        {
            match = strstr(buffer, (sbyte*)*(int*)((byte*)CharCodes + index * 8));
            if (match == buffer)
                return null;
            if (match != null)
            {
                offset = (uint)(match - buffer);
                if (!found)
                {
                    position = offset;
                    foundIndex = index;
                }
                else if (offset < position)
                {
                    position = offset;
                    foundIndex = index;
                }
                found = true;
            }
        }
        if (!found)
            token = null;
        else
        {
            token = (sbyte*)@new(position + 1);
            token[position] = 0;
            _mbsnbcpy((byte*)token, (byte*)buffer, position);
            if (CharCodeFound != null)
                *CharCodeFound = foundIndex;
            // With CutString, the token and its delimiter are dropped from str. For "ab;cd" with
            // ";", the position is 2 and the rest buffer is 5-(2+1)+1 = 3 bytes, enough for "cd"
            // and its terminator.
            if (CutString)
            {
                sbyte* foundCode = (sbyte*)*(int*)((byte*)CharCodes + foundIndex * 8);
                index = (uint)fields[1] - (position + strlen(foundCode)) + 1;
                rest = (sbyte*)@new(index);
                strcpy(rest, buffer + (position + strlen(foundCode)));
                StdStringAssign(str, rest);
                delete(rest);
            }
        }
        return token;
    }
    /// <summary>
    /// Drops the first BytesToAdvance bytes and returns 0. It returns 1 and leaves str unchanged
    /// when the advance would reach or pass the end, so advancing "abc" by 3 fails while advancing
    /// by 2 leaves "c".
    /// </summary>
    internal static uint StdStringAdvance(CSTDSTRING* str, uint BytesToAdvance)
    {
        int* fields = (int*)str;
        sbyte* copy, rest;
        uint result;
        if (BytesToAdvance >= (uint)fields[1])
            result = 1;
        else
        {
            rest = (sbyte*)fields[0] + (int)BytesToAdvance;
            copy = (sbyte*)@new(strlen(rest) + 1);
            strcpy(copy, rest);
            StdStringAssign(str, copy);
            delete(copy);
            result = 0;
        }
        return result;
    }
    /// <summary>
    /// Appending to an empty string is a plain assign. Otherwise the old text and String are joined
    /// in a temporary buffer sized old length + new length + 1.
    /// </summary>
    internal static void StdStringAppend(CSTDSTRING* str, sbyte* String)
    {
        int* fields = (int*)str;
        sbyte* joined;
        if (fields[0] == 0)
            StdStringAssign(str, String);
        else
        {
            joined = (sbyte*)@new((uint)fields[1] + strlen(String) + 1);
            strcpy(joined, (sbyte*)fields[0]);
            strcat(joined, String);
            StdStringAssign(str, joined);
            delete(joined);
        }
    }
    internal static void StdStringToLower(CSTDSTRING* str)
    {
        _strlwr((sbyte*)((int*)str)[0]);
    }
    /// <summary>
    /// Reads a list of NUL-terminated entries ended by an empty one, joins the entries with
    /// StdStringAppendNewLine, and returns how many it read. "a\0b\0\0" gives "a", a new line, then
    /// "b", and returns 2. The first entry is always appended, so even a list that starts with its
    /// end marker counts 1.
    /// </summary>
    internal static uint StdStringFromMultiString(CSTDSTRING* str, sbyte* MultiString)
    {
        sbyte* current;
        StdStringClear(str);
        uint count = 1;
        current = MultiString;
        while (true)
        {
            StdStringAppend(str, current);
            if (*(current + strlen(current) + 1) == 0)
                break;
            current = current + strlen(current) + 1;
            StdStringAppendNewLine(str);
            count++;
        }
        return count;
    }
    /// <summary>
    /// Removes every 0x20 byte, not only leading and trailing ones, so "a b " becomes "ab". The
    /// zero-filled buffer of the original length plus one keeps the result terminated. The caller
    /// deletes the result.
    /// </summary>
    internal static sbyte* comStringTrim(sbyte* String)
    {
        uint index, written;
        sbyte* trimmed;
        uint originalLength = strlen(String);
        trimmed = (sbyte*)@new(originalLength + 1);
        memset(trimmed, 0, originalLength + 1);
        written = 0;
        for (index = 0; index < originalLength; index++)
        {
            if (String[index] != 32)
            {
                trimmed[written] = String[index];
                written += 1;
            }
        }
        return trimmed;
    }
    /// <summary>
    /// The charset is kept in the string at byte offset 16 of the codec, and FieldCodeDestruct
    /// frees that same string.
    /// </summary>
    internal static void FieldCodeSetCharset(CFieldCodeBase* codec, sbyte* pszCharset)
    {
        BasicStringAssign((std.cc*)((byte*)codec + 16), pszCharset);
    }
    internal static sbyte* FieldCodeGetCharset(CFieldCodeBase* codec)
    {
        sbyte* charset;
        charset = BasicStringCStr((std.cc*)((byte*)codec + 16));
        return charset;
    }
    internal static void FieldCodeDestruct(CFieldCodeBase* codec)
    {
        BasicStringFree((std.cc*)((byte*)codec + 16));
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsNonAscii(byte ch)
    {
        return (ch & 128) != 0;
    }
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool IsTokenChar(byte ch)
    {
        // Non-ASCII bytes always count as token characters. ASCII space, control characters and
        // bytes rejected by IsTSpecial do not.
        if (!IsNonAscii(ch))
        {
            if (ch <= 32 || IsTSpecial(ch))
                return false;
        }
        return true;
    }
    /// <summary>
    /// CMimeField holds three strings at byte offsets 0, 28 and 56. MimeFieldStore uses them as the
    /// field name, the raw value and the charset passed to the codec; this method returns the raw
    /// value.
    /// </summary>
    internal static sbyte* MimeFieldGetRawValue(CMimeField* field)
    {
        sbyte* value = BasicStringData((std.cc*)((byte*)field + 28));
        return value;
    }
    internal static void MimeFieldDestruct(CMimeField* field)
    {
        BasicStringDestruct((std.cc*)field);
        BasicStringDestruct((std.cc*)((byte*)field + 28));
        BasicStringDestruct((std.cc*)((byte*)field + 56));
    }
    internal static sbyte* MimeHeaderGetFirstParameter(CMimeHeader* header)
    {
        sbyte* value = MimeHeaderGetFieldValue(header, ContentTypeFieldName());
        return value;
    }
    internal static sbyte* MimeHeaderGetSecondParameter(CMimeHeader* header)
    {
        sbyte* value = MimeHeaderGetFieldValue(header, TransferEncodingFieldName());
        return value;
    }
    /// <summary>
    /// Any previous buffer is released first. If allocation fails, the pointer and size stay zero
    /// from MimeBodyFreeBuffer; on success, int 8 holds the buffer and int 9 its size.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool MimeBodyAllocateBuffer(CMimeBody* body, uint nBufSize)
    {
        MimeBodyFreeBuffer(body);
        int* fields = (int*)body;
        bool allocated;
        byte* buffer = (byte*)NewBuffer(nBufSize);
        fields[8] = (int)buffer;
        if (fields[8] == 0)
            allocated = false;
        else
        {
            fields[9] = (int)nBufSize;
            allocated = true;
        }
        return allocated;
    }
    internal static void MimeBodyFreeBuffer(CMimeBody* body)
    {
        int* fields = (int*)body;
        DeleteBuffer((void*)fields[8]);
        fields[8] = 0;
        fields[9] = 0;
    }
    internal static long MakeTime(tm* _Tm)
    {
        long result = _mktime64(_Tm);
        return result;
    }
    internal static long GetTime(long* _Time)
    {
        long result = _time64(_Time);
        return result;
    }
    /// <summary>
    /// Searches for pszStr2 only within the range from pszStr1 to pszEnd, without relying on a NUL
    /// in the text. The end is pulled back by the pattern length so a match must fit completely:
    /// with a 10-byte range and a 3-byte pattern, the last start tried is offset 7. It returns null
    /// when nothing matches or the pattern is longer than the range.
    /// </summary>
    internal static sbyte* FindSubstring(sbyte* pszStr1, sbyte* pszStr2, sbyte* pszEnd)
    {
        pszEnd = pszEnd - (int)strlen(pszStr2);
        sbyte* pattern;
        sbyte* text;
        while (pszStr1 <= pszEnd)
        {
            text = pszStr1;
            pattern = pszStr2;
            while (*text == *pattern && *pattern != 0)
            {
                text++;
                pattern++;
            }
            if (*pattern == 0)
                return pszStr1;
            pszStr1++;
        }
        return null;
    }
    internal static void MimeFieldGetMainValue(CMimeField* field, std.cc* strValue)
    {
        std.cc* value = (std.cc*)((byte*)field + 28);
        // Takes the value up to the first ';', dropping trailing characters accepted by IsLinearWhiteSpace.
        // Without a ';' the whole value is copied.
        uint position = BasicStringFind(value, 59, 0);
        if ((int)position != *(int*)BasicStringNpos)
        {
            while (position > 0 && IsLinearWhiteSpace((byte)(*BasicStringAt(value, position - 1))))
                position--;
            BasicStringAssign(strValue, BasicStringCStr(value), position);
        }
        else
            BasicStringAssign(strValue, value);
    }
    /// <summary>
    /// Gives the bytes MimeFieldStore writes: the name length plus 4 for ": " and CR LF, plus the
    /// encoded value length from a codec built for this field's name, charset and raw value. The
    /// codec is created and deleted on every call.
    /// </summary>
    internal static uint MimeFieldGetLength(CMimeField* field)
    {
        CFieldCodeBase* codec;
        uint length = BasicStringLength((std.cc*)field) + 4;
        codec = CreateFieldCodeObject(GetFieldName(field));
        FieldCodeSetCharset(codec, BasicStringCStr((std.cc*)((byte*)field + 56)));
        InitMimeCodeBase((CMimeCodeBase*)codec, BasicStringCStr((std.cc*)((byte*)field + 28)), BasicStringLength((std.cc*)((byte*)field + 28)), true);
        length += CodecGetOutputLength((CMimeCodeBase*)codec);
        if (codec != null)
            FieldCodeDelete(codec, 1);
        return length;
    }
    /// <summary>
    /// Runs FieldCodeDestruct, then frees the object itself only when bit 0 of flags is set. The
    /// pointer is returned in both cases.
    /// </summary>
    internal static void* FieldCodeDelete(CFieldCodeBase* codec, uint flags)
    {
        FieldCodeDestruct(codec);
        if ((flags & 1) != 0)
            delete(codec);
        void* result = codec;
        return result;
    }
    /// <summary>
    /// Writes "Name: ", the encoded value and CR LF, and returns the byte count. It writes nothing
    /// and returns 0 when nMaxSize cannot hold the name plus 4; otherwise the encoder gets the
    /// remainder. For example, "To" needs 6 bytes, so with nMaxSize 50 the value may use 44. The
    /// colon overwrites strcpy's NUL, and no NUL follows the CR LF.
    /// </summary>
    internal static uint MimeFieldStore(CMimeField* field, sbyte* pszData, uint nMaxSize)
    {
        CFieldCodeBase* codec;
        uint headerLength = BasicStringLength((std.cc*)field) + 4;
        uint encoded, stored;
        if (nMaxSize < headerLength)
            stored = 0;
        else
        {
            strcpy(pszData, BasicStringCStr((std.cc*)field));
            pszData = pszData + (int)BasicStringLength((std.cc*)field);
            *pszData = 58;
            pszData++;
            *pszData = 32;
            pszData++;
            codec = CreateFieldCodeObject(GetFieldName(field));
            FieldCodeSetCharset(codec, BasicStringCStr((std.cc*)((byte*)field + 56)));
            InitMimeCodeBase((CMimeCodeBase*)codec, BasicStringCStr((std.cc*)((byte*)field + 28)), BasicStringLength((std.cc*)((byte*)field + 28)), true);
            encoded = CodecGetOutput((CMimeCodeBase*)codec, (byte*)pszData, nMaxSize - headerLength);
            if (codec != null)
                FieldCodeDelete(codec, 1);
            pszData = pszData + (int)encoded;
            *pszData = 13;
            pszData++;
            *pszData = 10;
            pszData++;
            stored = headerLength + encoded;
        }
        return stored;
    }
    /// <summary>
    /// Scans the ';'-separated parameters of the raw value for pszAttr, ignoring case. Whitespace
    /// and extra ';' are skipped, and each name runs to the next '='. A quoted value ends just
    /// after its closing quote; an unquoted or unclosed one ends at the first non-token byte. nPos
    /// marks the value's start, at the quote if there is one. A parameter with no later '=' ends
    /// the search with false.
    /// </summary>
    [return: MarshalAs(UnmanagedType.U1)]
    internal static bool MimeFieldFindParameter(CMimeField* field, sbyte* pszAttr, int* nPos, int* nSize)
    {
        sbyte* position = CrtStrchr(BasicStringData((std.cc*)((byte*)field + 28)), 59);
        sbyte* end, name;
        int attributeLength = (int)strlen(pszAttr);
        while (position != null)
        {
            while (IsLinearWhiteSpace((byte)(*position)) || *position == 59)
                position++;
            name = position;
            position = CrtStrchr(position, 61);
            if (position == null)
                break;
            position++;
            end = null;
            if (*position == 34)
                end = CrtStrchr(position + 1, 34);
            if (end == null)
            {
                end = position;
                while (IsTokenChar((byte)(*end)))
                    end++;
            }
            else
                end++;
            if (_memicmp(pszAttr, name, (uint)attributeLength) == 0)
            {
                // The attribute must be followed by a character accepted by IsLinearWhiteSpace or by '='. This
                // keeps "name" from matching "filename". nPos is an offset into the raw value, not
                // into the parameter.
                if (IsLinearWhiteSpace((byte)name[attributeLength]) || name[attributeLength] == 61)
                {
                    *nPos = (int)(position - BasicStringData((std.cc*)((byte*)field + 28)));
                    *nSize = (int)(end - position);
                    return true;
                }
            }
            position = end;
        }
        return false;
    }
    internal static void MimeHeaderClear(CMimeHeader* header)
    {
        ClearFieldList((std.fz*)((byte*)header + 4));
    }
    /// <summary>
    /// Copies at most nMaxSize body bytes into pbText and returns min(nMaxSize, stored size). That
    /// count is returned even when no buffer is set.
    /// </summary>
    internal static uint MimeBodyGetText(CMimeBody* body, sbyte* pbText, uint nMaxSize)
    {
        int* fields = (int*)body;
        uint count;
        if (nMaxSize < (uint)fields[9])
            count = nMaxSize;
        else
            count = (uint)fields[9];
        if (fields[8] != 0)
            memcpy(pbText, (void*)fields[8], count);
        return count;
    }
    /// <summary>
    /// Returns the stored size. strText is left unchanged when the body has no buffer.
    /// </summary>
    internal static uint MimeBodyGetText(CMimeBody* body, std.cc* strText)
    {
        int* fields = (int*)body;
        if (fields[8] != 0)
            BasicStringAssign(strText, (sbyte*)fields[8], (uint)fields[9]);
        uint length = (uint)fields[9];
        return length;
    }
    /// <summary>
    /// The list's head node is read from byte offset 20. Begin is the node found through GlNodeLeft
    /// of the head, and ListEnd uses the head itself.
    /// </summary>
    internal static std.fz.ga* ListBegin(std.fz* list, std.fz.ga* iterator)
    {
        InitFieldIteratorAt(iterator, (std.gl._Node*)*(int*)GlNodeLeft((std.gl._Node*)*(int*)((byte*)list + 20)), list);
        return iterator;
    }
    internal static std.fz.ga* ListEnd(std.fz* list, std.fz.ga* iterator)
    {
        InitFieldIteratorAt(iterator, (std.gl._Node*)*(int*)((byte*)list + 20), list);
        return iterator;
    }
    internal static std.fz.gb* ListIteratorConstruct(std.fz.gb* iterator)
    {
        ResetFieldIterator((std.fz.ga*)iterator);
        return iterator;
    }
}
