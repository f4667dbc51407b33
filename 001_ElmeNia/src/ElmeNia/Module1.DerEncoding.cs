/*
 * Helpers around CryptoAPI messages: entry points gated on fIsValidated that forward to key,
 * permission and file-encryption routines, hand-written DER header encoders and decoders, and init
 * and free routines for raw structures addressed by fixed byte offsets. Each dmt entry point
 * checks fIsValidated first, then calls GetExpiredDate, then delegates. Encoders return a header
 * from dmtAlloc and report its size through an out parameter. Decoders copy content into a newly
 * allocated _CRYPTOAPI_BLOB, so the caller frees both. Heap pointers are kept as 32-bit ints; the
 * Free routines here zero each slot they release, so Init must come before Free and a repeated
 * Free skips cleared slots.
 */
using System;
using System.Security.Cryptography;
using System.Runtime.InteropServices;
using DiMaTekPdf;

namespace ElmeNia
{
    partial class Module1
    {
        /* ***************************************************************** */
        /*  PUBLIC..:  Function dmtRC4CryptFile                              */
        /* ***************************************************************** */
        /* Description:        Crypt an in-file to an out-file with password */

        internal unsafe static int DmtRC4CryptFile(sbyte* pszInFile, sbyte* pszOutFile, sbyte* pszPwd)
        {
            // Every dmt entry point in this group uses the same gate. When fIsValidated is false
            // it returns -22 without touching any argument. Otherwise it calls GetExpiredDate,
            // which here only clears fIsExpired, and returns the inner routine's result unchanged.
            if (!fIsValidated)
                return -22;

            GetExpiredDate();

            // The three pointers reach RC4CryptFile unchanged; this wrapper does no checks of its
            // own on them.
            return RC4CryptFile(pszInFile, pszOutFile, pszPwd);
        }


        /* ***************************************************************************** */
        /*  PUBLIC..:  Function dmtRndCreateKey                                          */
        /* ***************************************************************************** */
        /*  Description:       Generate random data for the key.                        */

        internal unsafe static int DmtRndCreateKey(sbyte* pszBuf, int len)
        {
            // Same gate as DmtRC4CryptFile. len is passed through unchecked, so the buffer-size
            // contract belongs to RndCreateKey.
            if (!fIsValidated)
                return -22;

            GetExpiredDate();

            return RndCreateKey(pszBuf, len);
        }

        /* ***************************************************************************** */
        /* PUBLIC..:  Function dmtEncryptPerms                                           */
        /* ***************************************************************************** */
        /* Description:    Encrypt the perms string with Username and 32bit mask         */

        internal unsafe static int DmtEncryptPerms(sbyte* pszName, sbyte* pszPerms, sbyte* pszPwd, sbyte* pszBuf)
        {
            // Same gate. The four buffers are handed to EncryptPerms as they are, with no length
            // checks here.
            if (!fIsValidated)
                return -22;

            GetExpiredDate();

            return EncryptPerms(pszName, pszPerms, pszPwd, pszBuf);

        }

        /* ***************************************************************************** */
        /*  PUBLIC..:  Function dmtDecryptPerms                                          */
        /* ***************************************************************************** */
        /*    Descr:   Decrypt the data string with the mask  with Name and Password     */

        internal unsafe static int DmtDecryptPerms(sbyte* pszData, sbyte* pszName, sbyte* pszPwd, sbyte* pszBuf)
        {
            // Same gate. The decoded result goes into pszBuf exactly as DecryptPerms writes it.
            if (!fIsValidated)
                return -22;

            GetExpiredDate();

            return DecryptPerms(pszData, pszName, pszPwd, pszBuf);

        }

        /* ***************************************************************************** */
        /*  PUBLIC..:  Function dmtCreateRndKey                                          */
        /* ***************************************************************************** */
        /*  Description:       Generate a random key.                                   */

        internal unsafe static int DmtCreateRndKey(sbyte* pszBuf)
        {
            // Same gate. The buffer size contract belongs to CreateRndKey.
            if (!fIsValidated)
                return -22;

            GetExpiredDate();

            return CreateRndKey(pszBuf);
        }

        /* ***************************************************************************** */
        /*  PUBLIC..:  Function dmtEncryptKey                                            */
        /* ***************************************************************************** */
        /*  Description:       Encrypt the key to file type with a password.            */

        internal unsafe static int DmtEncryptKey(sbyte* pszKey, sbyte* pszPwd, sbyte* pszBuf)
        {
            // Same gate, then EncryptKey's result is returned unchanged.
            if (!fIsValidated)
                return -22;

            GetExpiredDate();

            return EncryptKey(pszKey, pszPwd, pszBuf);
        }

        /* ***************************************************************************** */
        /*  PUBLIC..:  Function dmtDecryptKey                                            */
        /* ***************************************************************************** */
        /*  Description:       Decrypt key with a password.                             */

        internal unsafe static int DmtDecryptKey(sbyte* pszKey, sbyte* pszPwd, sbyte* pszBuf)
        {
            // Same gate, then DecryptKey's result is returned unchanged.
            if (!fIsValidated)
                return -22;

            GetExpiredDate();

            return DecryptKey(pszKey, pszPwd, pszBuf);
        }
        // **************************************************************

        internal unsafe static void InitDateTime(DATE_TIME* c)
        {

            *(int*)((byte*)c + 0) = 0;
            *(int*)((byte*)c + 4) = 0;
            *(int*)((byte*)c + 8) = 0;
            *(int*)((byte*)c + 12) = 0;
        }

        /// <summary>
        /// Releases the heap pointers kept at offsets 4 and 12 of a DATE_TIME and leaves the other
        /// two slots alone. InitDateTime zeroes all four ints, so a structure that was initialized
        /// but never filled frees nothing here.
        /// </summary>
        internal unsafe static void FreeDateTime(DATE_TIME* c)
        {
            if (*(int*)((byte*)c + 4) != 0)
            {
                // Clearing the slot after dmtFree lets a second FreeDateTime call see zero and
                // skip it, instead of freeing the same block twice.
                dmtFree((void*)*(int*)((byte*)c + 4));
                *(int*)((byte*)c + 4) = 0;
            };
            if (*(int*)((byte*)c + 12) != 0)
            {
                dmtFree((void*)*(int*)((byte*)c + 12));
                *(int*)((byte*)c + 12) = 0;
            };
        }

        /// <summary>
        /// Zeroes all six ints of a TIMESTAMP_ACCURACY. Offsets 4, 12 and 20 are the slots
        /// FreeTimestampAccuracy later treats as heap pointers, so they must start at zero.
        /// </summary>
        internal unsafe static void InitTimestampAccuracy(TIMESTAMP_ACCURACY* c)
        {

            *(int*)((byte*)c + 0) = 0;
            *(int*)((byte*)c + 4) = 0;
            *(int*)((byte*)c + 8) = 0;
            *(int*)((byte*)c + 12) = 0;
            *(int*)((byte*)c + 16) = 0;
            *(int*)((byte*)c + 20) = 0;
        }

        /// <summary>
        /// Frees each nonzero pointer slot at 4, 12 and 20 and zeroes it. The ints at 0, 8 and 16
        /// are never freed and keep their values.
        /// </summary>
        internal unsafe static void FreeTimestampAccuracy(TIMESTAMP_ACCURACY* c)
        {
            if (*(int*)((byte*)c + 4) != 0)
            {
                dmtFree((void*)*(int*)((byte*)c + 4));
                *(int*)((byte*)c + 4) = 0;
            };
            if (*(int*)((byte*)c + 12) != 0)
            {
                dmtFree((void*)*(int*)((byte*)c + 12));
                *(int*)((byte*)c + 12) = 0;
            };
            if (*(int*)((byte*)c + 20) != 0)
            {
                dmtFree((void*)*(int*)((byte*)c + 20));
                *(int*)((byte*)c + 20) = 0;
            };
        }

        /// <summary>
        /// Zeroes all six ints so the three pointer slots at 4, 12 and 20 read as empty until
        /// something fills them.
        /// </summary>
        internal unsafe static void InitOidNameValue(OID_NAME_VALUE* c)
        {

            *(int*)((byte*)c + 0) = 0;
            *(int*)((byte*)c + 4) = 0;
            *(int*)((byte*)c + 8) = 0;
            *(int*)((byte*)c + 12) = 0;
            *(int*)((byte*)c + 16) = 0;
            *(int*)((byte*)c + 20) = 0;
        }

        /// <summary>
        /// Same pattern as FreeTimestampAccuracy: each nonzero pointer slot is freed and then
        /// zeroed, and the other slots are left as they are.
        /// </summary>
        internal unsafe static void FreeOidNameValue(OID_NAME_VALUE* c)
        {
            if (*(int*)((byte*)c + 4) != 0)
            {
                dmtFree((void*)*(int*)((byte*)c + 4));
                *(int*)((byte*)c + 4) = 0;
            };
            if (*(int*)((byte*)c + 12) != 0)
            {
                dmtFree((void*)*(int*)((byte*)c + 12));
                *(int*)((byte*)c + 12) = 0;
            };
            if (*(int*)((byte*)c + 20) != 0)
            {
                dmtFree((void*)*(int*)((byte*)c + 20));
                *(int*)((byte*)c + 20) = 0;
            };
        }

        /// <summary>
        /// Allocates and initializes the two child blocks that a signed-info block points to: 48
        /// bytes for certificate info at offset 0 and 32 bytes for the timestamp at offset 4. A
        /// fresh DIMATEK_SIGNED_INFO needs this call before FreeSignedInfo reads those slots.
        /// </summary>
        internal unsafe static void InitSignedInfo(DIMATEK_SIGNED_INFO* c)
        {
            *(int*)((byte*)c + 0) = (int)dmtAlloc(48);
            InitCertificateInfo((DIMATEK_CERTIFICATE_INFO*)*(int*)((byte*)c + 0));
            *(int*)((byte*)c + 4) = (int)dmtAlloc(32);
            InitTimestamp((DIMATEK_TIMESTAMP*)*(int*)((byte*)c + 4));
        }

        /// <summary>
        /// Tears down in the reverse order of InitSignedInfo. Each child's contents are released
        /// with its own Free routine first, then the child block, then the slot is zeroed. Freeing
        /// the block before its contents would lose the inner pointers.
        /// </summary>
        internal unsafe static void FreeSignedInfo(DIMATEK_SIGNED_INFO* c)
        {
            if (*(int*)((byte*)c + 0) != 0)
            {
                FreeCertificateInfo((DIMATEK_CERTIFICATE_INFO*)*(int*)((byte*)c + 0));
                dmtFree((void*)*(int*)((byte*)c + 0));
                *(int*)((byte*)c + 0) = 0;
            };
            if (*(int*)((byte*)c + 4) != 0)
            {
                FreeTimestamp((DIMATEK_TIMESTAMP*)*(int*)((byte*)c + 4));
                dmtFree((void*)*(int*)((byte*)c + 4));
                *(int*)((byte*)c + 4) = 0;
            };
        }

        // **************************************************************

        internal unsafe static byte* EncodeSetOf(uint dwBufferLength, uint* dwTypeBufferLen)
        {
            // Builds only the DER header for a SET OF (tag 0x31) with dwBufferLength content
            // bytes; the content is not written. The header comes from dmtAlloc and its size goes
            // to *dwTypeBufferLen; the caller frees it. The short form (≤127) is two bytes. The
            // long form is the tag, then 0x80 | n, then n big-endian length bytes. Example: 300
            // (0x012C) yields 31 82 01 2C with size 4.
            uint m = dwBufferLength;
            byte NumberOfLenBytes = 1;
            byte* type_buff = null;
            if (dwBufferLength <= 127)
            {
                *dwTypeBufferLen = 2;
                type_buff = (byte*)dmtAlloc(*dwTypeBufferLen);
                *(sbyte*)type_buff = (sbyte)0x31;
                *(sbyte*)(type_buff + 1) = (sbyte)dwBufferLength;
            }
            else
            {
                // Counts the bytes needed for the length: 128–255 need 1, up to 65535 need 2, up
                // to 16777215 need 3, and anything larger needs 4. Example: 70000 passes the first
                // test (2); 70000/256 = 273 > 255 raises the count to 3; 273/256 = 1 stops the
                // loop.
                if (m > 255)
                {
                    NumberOfLenBytes++;
                };
                while (true)
                {
                    m = (m / 256);
                    if (m <= 255)
                    {
                        break;
                    };
                    NumberOfLenBytes++;
                };
                *dwTypeBufferLen = (uint)(NumberOfLenBytes + 2);
                type_buff = (byte*)dmtAlloc(*dwTypeBufferLen);
                *(sbyte*)(type_buff + 0) = 0x31;
                *(sbyte*)(type_buff + 1) = (sbyte)(NumberOfLenBytes | 0x80);
                {
                    sbyte bigByte;
                    bool bStart;
                    uint j;
                    {
                        bStart = false;
                        j = 0;
                        // Walks the four bytes of the length from most to least significant and
                        // starts copying at the first nonzero one. Leading zero bytes are dropped,
                        // so exactly NumberOfLenBytes bytes land after the two-byte prefix.
                        for (uint i = 0; i < 4; ++i)
                        {
                            bigByte = (sbyte)((dwBufferLength >> (3 - (int)i) * 8) & 0xFF);
                            if (bigByte != 0)
                            {
                                bStart = true;
                            };
                            if (bStart)
                            {
                                *((byte*)type_buff + (2 + j)) = (byte)bigByte;
                                j++;
                            };
                        };
                    };
                };
            }
            return type_buff;
        }

        /// <summary>
        /// Same layout and counting as EncodeSetOf, but with tag 0xA0, the DER constructed
        /// context-specific tag [0]. The caller frees the returned header. Example: 200 gives A0 81
        /// C8 with size 3.
        /// </summary>
        internal unsafe static byte* EncodeTypeLen(uint dwBufferLength, uint* dwTypeBufferLen)
        {
            uint m = dwBufferLength;
            byte NumberOfLenBytes = 1;
            byte* type_buff = null;
            if (dwBufferLength <= 127)
            {
                *dwTypeBufferLen = 2;
                type_buff = (byte*)dmtAlloc(*dwTypeBufferLen);
                *(sbyte*)type_buff = unchecked((sbyte)0xa0);
                *(sbyte*)(type_buff + 1) = (sbyte)dwBufferLength;
            }
            else
            {
                if (m > 255)
                {
                    NumberOfLenBytes++;
                };
                while (true)
                {
                    m = (m / 256);
                    if (m <= 255)
                    {
                        break;
                    };
                    NumberOfLenBytes++;
                };
                *dwTypeBufferLen = (uint)(NumberOfLenBytes + 2);
                type_buff = (byte*)dmtAlloc(*dwTypeBufferLen);
                *(sbyte*)(type_buff + 0) = unchecked((sbyte)0xa0);
                *(sbyte*)(type_buff + 1) = (sbyte)(NumberOfLenBytes | 0x80);
                {
                    sbyte bigByte;
                    bool bStart;
                    uint j;
                    {
                        bStart = false;
                        j = 0;
                        for (uint i = 0; i < 4; ++i)
                        {
                            bigByte = (sbyte)((dwBufferLength >> (3 - (int)i) * 8) & 0xFF);
                            if (bigByte != 0)
                            {
                                bStart = true;
                            };
                            if (bStart)
                            {
                                *((byte*)type_buff + (2 + j)) = (byte)bigByte;
                                j++;
                            };
                        };
                    };
                };
            }
            return type_buff;
        }

        /// <summary>
        /// Same layout as EncodeSetOf with the OCTET STRING tag 0x04. Example: 5 gives 04 05 with
        /// size 2, and 300 gives 04 82 01 2C with size 4.
        /// </summary>
        internal unsafe static byte* EncodeOctetString(uint dwBufferLength, uint* dwTypeBufferLen)
        {
            uint m = dwBufferLength;
            byte NumberOfLenBytes = 1;
            byte* type_buff = null;
            if (dwBufferLength <= 127)
            {
                *dwTypeBufferLen = 2;
                type_buff = (byte*)dmtAlloc(*dwTypeBufferLen);
                *(sbyte*)type_buff = (sbyte)0x04;
                *(sbyte*)(type_buff + 1) = (sbyte)dwBufferLength;
            }
            else
            {
                if (m > 255)
                {
                    NumberOfLenBytes++;
                };
                while (true)
                {
                    m = (m / 256);
                    if (m <= 255)
                    {
                        break;
                    };
                    NumberOfLenBytes++;
                };
                *dwTypeBufferLen = (uint)(NumberOfLenBytes + 2);
                type_buff = (byte*)dmtAlloc(*dwTypeBufferLen);
                *(sbyte*)(type_buff + 0) = 0x04;
                *(sbyte*)(type_buff + 1) = (sbyte)(NumberOfLenBytes | 0x80);
                {
                    sbyte bigByte;
                    bool bStart;
                    uint j;
                    {
                        bStart = false;
                        j = 0;
                        for (uint i = 0; i < 4; ++i)
                        {
                            bigByte = (sbyte)((dwBufferLength >> (3 - (int)i) * 8) & 0xFF);
                            if (bigByte != 0)
                            {
                                bStart = true;
                            };
                            if (bStart)
                            {
                                *((byte*)type_buff + (2 + j)) = (byte)bigByte;
                                j++;
                            };
                        };
                    };
                };
            }
            return type_buff;
        }

        /// <summary>
        /// Encodes only a DER length and follows a two-call pattern. With pbEncodedLen null it
        /// stores the needed size in *dwEncodedLenLength and returns 1. Otherwise
        /// *dwEncodedLenLength must hold the buffer capacity; a smaller value sets ERROR_MORE_DATA
        /// and returns 0. On success the number of bytes written is stored back.
        /// </summary>
        internal unsafe static int EncodeLen(uint dataLen, byte* pbEncodedLen, uint* dwEncodedLenLength)
        {
            uint dwLenLen = 0;
            uint dwTotalLen;
            if (dataLen <= 127)
            {
                dwTotalLen = 1;
            }
            else
            {
                // correct value of number bytes for enconding datalen
                uint n = dataLen;
                // Starts from four length bytes and drops one for each leading zero byte. Example:
                // 300 is 0x0000012C; two shifts bring 0x2C000000 to the top, leaving dwLenLen 2
                // and a total of 3 bytes (82 01 2C). dataLen is above 127 here, so the loop stops
                // before n becomes zero.
                dwLenLen = 4;
                while (((n & 0xFF000000) == 0) == true)
                {
                    n <<= 8;
                    // shift
                    --dwLenLen;
                };
                dwTotalLen = (dwLenLen + 1);
            };
            if (pbEncodedLen == null)
            {
                // in such a case the the function requests EncodedLen
                *dwEncodedLenLength = dwTotalLen;
                return 1 /* TRUE */;
            };
            if ((*dwEncodedLenLength) < dwTotalLen)
            {
                SetLastError(234 /* ERROR_MORE_DATA */);
                return 0 /* FALSE */;
            };
            if (dataLen <= 127)
            {
                *(sbyte*)(pbEncodedLen + 0) = (sbyte)dataLen;
            }
            else
            {
                *(sbyte*)(pbEncodedLen + 0) = (sbyte)(dwLenLen | 0x80);
                // Moves past the count byte. The loop then fills the dwLenLen bytes from the end
                // backwards, taking the low byte of dataLen each time, which gives big-endian
                // order.
                ++pbEncodedLen;
                // copying the bytes that need for encoding the number dataLen;
                for (uint i = 0; i < dwLenLen; ++i)
                {
                    *(sbyte*)(pbEncodedLen + dwLenLen - i - 1) = (sbyte)(dataLen & 0xFF);
                    dataLen >>= 8;
                    // shift
                };
            };
            *dwEncodedLenLength = dwTotalLen;
            return 1 /* TRUE */;
        }

        /// <summary>
        /// Same layout as EncodeSetOf with tag 0xA4, the DER constructed context-specific tag [4].
        /// The header is allocated with dmtAlloc and the caller frees it.
        /// </summary>
        internal unsafe static byte* EncodeContextA4(uint dwBufferLength, uint* dwTypeBufferLen)
        {
            uint m = dwBufferLength;
            byte NumberOfLenBytes = 1;
            byte* type_buff = null;
            if (dwBufferLength <= 127)
            {
                *dwTypeBufferLen = 2;
                type_buff = (byte*)dmtAlloc(*dwTypeBufferLen);
                *(sbyte*)type_buff = unchecked((sbyte)0xA4);
                *(sbyte*)(type_buff + 1) = (sbyte)dwBufferLength;
            }
            else
            {
                if (m > 255)
                {
                    NumberOfLenBytes++;
                };
                while (true)
                {
                    m = (m / 256);
                    if (m <= 255)
                    {
                        break;
                    };
                    NumberOfLenBytes++;
                };
                *dwTypeBufferLen = (uint)(NumberOfLenBytes + 2);
                type_buff = (byte*)dmtAlloc(*dwTypeBufferLen);
                *(sbyte*)(type_buff + 0) = unchecked((sbyte)0xA4);
                *(sbyte*)(type_buff + 1) = (sbyte)(NumberOfLenBytes | 0x80);
                {
                    sbyte bigByte;
                    bool bStart;
                    uint j;
                    {
                        bStart = false;
                        j = 0;
                        for (uint i = 0; i < 4; ++i)
                        {
                            bigByte = (sbyte)((dwBufferLength >> (3 - (int)i) * 8) & 0xFF);
                            if (bigByte != 0)
                            {
                                bStart = true;
                            };
                            if (bStart)
                            {
                                *((byte*)type_buff + (2 + j)) = (byte)bigByte;
                                j++;
                            };
                        };
                    };
                };
            }
            return type_buff;
        }

        /// <summary>
        /// Reads a DER INTEGER (tag 2) whose length is the single byte after the tag. With
        /// pvDecoded null it reports that length through pcbDecoded. Otherwise it copies that many
        /// raw content bytes, still big-endian, into pvDecoded and leaves pcbDecoded untouched.
        /// pvDecoded must therefore be sized from the first call.
        /// </summary>
        internal unsafe static int CryptDecodeBigInteger(byte* pbEncoded, uint cbEncoded, void* pvDecoded, uint* pcbDecoded)
        {
            uint cbLocalData = 4;
            if (cbEncoded < 2 || *pbEncoded != 2)
            {
                return 0 /* FALSE */;
            }
            // Rejects a length larger than the bytes that follow the header. Example: 02 05 with
            // cbEncoded 6 fails, because 5 > 4.
            if (*(pbEncoded + 1) > cbEncoded - 2)
            {
                return 0 /* FALSE */;
            }
            if (pvDecoded != null)
            {
                cbLocalData = *(pbEncoded + 1);
                memcpy(pvDecoded, pbEncoded + 2, cbLocalData);
            }
            else
            {
                *pcbDecoded = *(pbEncoded + 1);
            }
            return 1 /* TRUE */;
        }

        /// <summary>
        /// Returns the size of a DER tag-plus-length header without checking the tag or the buffer
        /// size. That is 2 for the short form, or 2 plus the count in the low four bits of the
        /// second byte for the long form. Example: 30 82 01 2C gives 4, so the content starts 4
        /// bytes in.
        /// </summary>
        internal unsafe static uint DecodeTypeLen(byte* pType)
        {
            byte cntBytes;
            ++pType;
            if ((*pType & 0x80) != 0)
            {
                cntBytes = (byte)((*pType) & 0x0F);
                return (uint)(cntBytes + 2);
            };
            return 2;
        }

        /// <summary>
        /// Extracts the content of an OCTET STRING (tag 0x04) into pHash and allocates
        /// pHash-&gt;pbData with dmtAlloc for the caller to free. Every path returns 0, so the
        /// result shows only through cbData and pbData. When the tag differs or fewer than 2 bytes
        /// are given, pHash is left as it was.
        /// </summary>
        internal unsafe static uint DecodeDigest(byte* pInputBuffer, uint cbInputBuffer, _CRYPTOAPI_BLOB* pHash)
        {
            byte cntBytes;
            if (cbInputBuffer >= 2 && (*pInputBuffer) == 0x04)
            {
                if ((*(pInputBuffer + 1) & 0x80) != 0)
                {
                    // Long form: the low four bits give the number of length bytes that follow,
                    // and these are folded big-endian into cbData. Example: 04 81 90 gives one
                    // length byte and cbData 144, which needs at least 147 input bytes.
                    cntBytes = (byte)((*(pInputBuffer + 1)) & 0x0F);
                    if (cntBytes > cbInputBuffer - 2) return 0;
                    pHash->cbData = 0;
                    for (int i = 0; i < cntBytes; ++i)
                    {
                        pHash->cbData = pHash->cbData << 8;
                        pHash->cbData = (pHash->cbData | *(pInputBuffer + i + 2));
                    };
                    // The content must fit in what follows the header. On failure cbData is reset
                    // to 0 and nothing is allocated.
                    if (pHash->cbData > cbInputBuffer - 2 - cntBytes) { pHash->cbData = 0; return 0; };
                    pHash->pbData = (byte*)dmtAlloc(pHash->cbData);
                    memcpy(pHash->pbData, (pInputBuffer + cntBytes + 2), pHash->cbData);
                }
                else
                {
                    pHash->cbData = *(pInputBuffer + 1);
                    if (pHash->cbData > cbInputBuffer - 2) { pHash->cbData = 0; return 0; };
                    pHash->pbData = (byte*)dmtAlloc(pHash->cbData);
                    memcpy(pHash->pbData, (pInputBuffer + 2), pHash->cbData);
                };
            }; return 0;
        }

        /// <summary>
        /// Same steps as DecodeOctetString but for tag 0x31. The whole SET content is copied as one
        /// blob and its elements are not split. The caller frees pbData, and the return value is 0
        /// on every path.
        /// </summary>
        internal unsafe static int DecodeSetOf(byte* pInputBuffer, uint cbInputBuffer, _CRYPTOAPI_BLOB* pOutputBuffer)
        {
            byte cntBytes;
            if (cbInputBuffer >= 2 && (*pInputBuffer) == 0x31)
            {
                if ((*(pInputBuffer + 1) & 0x80) != 0)
                {
                    cntBytes = (byte)((*(pInputBuffer + 1)) & 0x0F);
                    if (cntBytes > cbInputBuffer - 2) return 0;
                    pOutputBuffer->cbData = 0;
                    for (int i = 0; i < cntBytes; ++i)
                    {
                        pOutputBuffer->cbData = pOutputBuffer->cbData << 8;
                        pOutputBuffer->cbData = (pOutputBuffer->cbData | *(pInputBuffer + i + 2));
                    };
                    if (pOutputBuffer->cbData > cbInputBuffer - 2 - cntBytes) { pOutputBuffer->cbData = 0; return 0; };
                    pOutputBuffer->pbData = (byte*)dmtAlloc(pOutputBuffer->cbData);
                    memcpy(pOutputBuffer->pbData, (pInputBuffer + cntBytes + 2), pOutputBuffer->cbData);
                }
                else
                {
                    pOutputBuffer->cbData = *(pInputBuffer + 1);
                    if (pOutputBuffer->cbData > cbInputBuffer - 2) { pOutputBuffer->cbData = 0; return 0; };
                    pOutputBuffer->pbData = (byte*)dmtAlloc(pOutputBuffer->cbData);
                    memcpy(pOutputBuffer->pbData, (pInputBuffer + 2), pOutputBuffer->cbData);
                };
            };
            return 0;
        }

        /// <summary>
        /// Same steps as DecodeDigest for tag 0x04. The caller owns pOutputBuffer-&gt;pbData, and a
        /// nonzero cbData is the only sign that content was read.
        /// </summary>
        internal unsafe static int DecodeOctetString(byte* pInputBuffer, uint cbInputBuffer, _CRYPTOAPI_BLOB* pOutputBuffer)
        {
            byte cntBytes;
            if (cbInputBuffer >= 2 && (*pInputBuffer) == 0x04)
            {
                if ((*(pInputBuffer + 1) & 0x80) != 0)
                {
                    cntBytes = (byte)((*(pInputBuffer + 1)) & 0x0F);
                    if (cntBytes > cbInputBuffer - 2) return 0;
                    pOutputBuffer->cbData = 0;
                    for (int i = 0; i < cntBytes; ++i)
                    {
                        pOutputBuffer->cbData = pOutputBuffer->cbData << 8;
                        pOutputBuffer->cbData = (pOutputBuffer->cbData | *(pInputBuffer + i + 2));
                    };
                    if (pOutputBuffer->cbData > cbInputBuffer - 2 - cntBytes) { pOutputBuffer->cbData = 0; return 0; };
                    pOutputBuffer->pbData = (byte*)dmtAlloc(pOutputBuffer->cbData);
                    memcpy(pOutputBuffer->pbData, (pInputBuffer + cntBytes + 2), pOutputBuffer->cbData);
                }
                else
                {
                    pOutputBuffer->cbData = *(pInputBuffer + 1);
                    if (pOutputBuffer->cbData > cbInputBuffer - 2) { pOutputBuffer->cbData = 0; return 0; };
                    pOutputBuffer->pbData = (byte*)dmtAlloc(pOutputBuffer->cbData);
                    memcpy(pOutputBuffer->pbData, (pInputBuffer + 2), pOutputBuffer->cbData);
                };
            }; return 0;
        }

        /// <summary>
        /// Replaces the global gpDimatekCertificateInfo with a new 48-byte block set up by
        /// InitCertificateInfo. The old block's contents are released first, then the block itself.
        /// Pointers taken from the old global are invalid after this call. The result is always 0.
        /// </summary>
        internal unsafe static int ResetDimatekCertificateInfoStructure()
        {
            if (gpDimatekCertificateInfo != null)
            {
                FreeCertificateInfo(gpDimatekCertificateInfo);
                dmtFree((void*)gpDimatekCertificateInfo);
                gpDimatekCertificateInfo = null;
            };
            gpDimatekCertificateInfo = (DIMATEK_CERTIFICATE_INFO*)dmtAlloc(48);
            InitCertificateInfo(gpDimatekCertificateInfo);
            return 0;
        }

        /// <summary>
        /// Same replace pattern for gpDimatekTimestamp, using a 32-byte block set up by
        /// InitTimestamp.
        /// </summary>
        internal unsafe static int ResetDimatekTimestampStructure()
        {
            if (gpDimatekTimestamp != null)
            {
                FreeTimestamp(gpDimatekTimestamp);
                dmtFree((void*)gpDimatekTimestamp);
                gpDimatekTimestamp = null;
            };
            gpDimatekTimestamp = (DIMATEK_TIMESTAMP*)dmtAlloc(32);
            InitTimestamp(gpDimatekTimestamp);
            return 0;
        }

        /// <summary>
        /// Same replace pattern for gpDimatekSignedInfo. FreeSignedInfo releases both child blocks
        /// before the outer block is freed.
        /// </summary>
        internal unsafe static int ResetDimatekSignedInfoStructure()
        {
            if (gpDimatekSignedInfo != null)
            {
                FreeSignedInfo(gpDimatekSignedInfo);
                dmtFree((void*)gpDimatekSignedInfo);
                gpDimatekSignedInfo = null;
            };
            // The 8-byte outer block holds only the two child pointers at offsets 0 and 4, which
            // InitSignedInfo fills.
            gpDimatekSignedInfo = (DIMATEK_SIGNED_INFO*)dmtAlloc(8);
            InitSignedInfo(gpDimatekSignedInfo);
            return 0;
        }

        /// <summary>
        /// Resets a caller-owned legacy structure in place instead of a global. The certificate
        /// part starts at offset 0 and the signer part at offset 77128. A null pointer does
        /// nothing, and the result is always 0.
        /// </summary>
        internal unsafe static int ResetDimatekSignedInfoStructureold(DIMATEK_SIGNED_INFO_OLD* pDimatekSignedInfo)
        {
            if (pDimatekSignedInfo != null)
            {
                ResetDimatekCertificateInfoStructureold((DIMATEK_CERTIFICATE_INFO_OLD*)pDimatekSignedInfo);
                ResetDimatekSignerInfoStructureold((DIMATEK_SIGNER_INFO_OLD*)((byte*)pDimatekSignedInfo + 77128));
            };
            return 0;
        }

        /// <summary>
        /// Translates a small index into the numeric identifier returned to the caller. Indexes
        /// 1–49 are mapped, 5 and 6 give the same value, and 44 and 45 give negative results. Any
        /// other input, including 0, gives 0.
        /// </summary>
        internal static int GetAlgHashType(uint dwValue)
        {
            switch (dwValue)
            {
                case 1: return 0x8009;
                case 2: return 0x8001;
                case 3: return 0x8002;
                case 4: return 0x8003;
                case 5: return 0x8004;
                case 6: return 0x8004;
                case 7: return 0x8005;
                case 8: return 0x2400;
                case 9: return 0x2200;
                case 10: return 0xA400;
                case 11: return 0x6601;
                case 12: return 0x6609;
                case 13: return 0x6603;
                case 14: return 0x6602;
                case 15: return 0x6801;
                case 16: return 0x6802;
                case 17: return 0xAA01;
                case 18: return 0xAA02;
                case 19: return 0xAA03;
                case 20: return 0xAA04;
                case 21: return 0x660A;
                case 22: return 0x660B;
                case 23: return 0x660C;
                case 24: return 0x8008;
                case 25: return 0x4C01;
                case 26: return 0x4C02;
                case 27: return 0x4C03;
                case 28: return 0x4C07;
                case 29: return 0x4C04;
                case 30: return 0x4C05;
                case 31: return 0x4C06;
                case 32: return 0x800A;
                case 33: return 0x6611;
                case 34: return 0x660E;
                case 35: return 0x660F;
                case 36: return 0x6610;
                case 37: return 0x6604;
                case 38: return 0xAA05;
                case 39: return 0x2203;
                case 40: return 0xA001;
                case 41: return 0x800B;
                case 42: return 0xA003;
                case 43: return 0x2000;
                case 44: return -1;
                case 45: return -2;
                case 46: return 0x660D;
                case 47: return 0x800C;
                case 48: return 0x800D;
                case 49: return 0x800E;
                default: return 0;
            }
        }

        // #pragma mark strstr

        internal unsafe static sbyte* strstr(sbyte* _Str, sbyte* _SubStr)
        {
            // Forwards to CrtStrstr with both arguments unchanged and returns its pointer.
            return (CrtStrstr(_Str, _SubStr));
        }

        // #pragma mark dmtSetTimeOut

        /* ***************************************************************** */
        /*  PUBLIC..:  Function dmtSetTimeout                                */
        /* ***************************************************************** */
        /* Description:    returns 0                                         */

        internal static int dmtSetTimeout(uint dwTimeout)
        {
            // Only records the value in the shared g_dwTimeout. There is no range check, and the
            // result is always 0.
            g_dwTimeout = dwTimeout;

            return 0;
        }

        // ***************************************************************** 

        // #pragma mark MessageBox

        internal unsafe static int MessageBox(HWND__* hWnd, sbyte* lpText, sbyte* lpCaption, uint uType)
        {
            // Forwards to the ANSI MessageBoxA, so the text and caption are single-byte strings.
            return MessageBoxA(hWnd, lpText, lpCaption, uType);
        }

        // *****************************************************************

        // #pragma mark GetTempFileName

        internal unsafe static uint GetTempFileName(sbyte* lpPathName, sbyte* lpPrefixString, uint uUnique, sbyte* lpTempFileName)
        {
            // Forwards to the ANSI GetTempFileNameA; lpTempFileName must be a caller-supplied
            // buffer that receives the name.
            return GetTempFileNameA(lpPathName, lpPrefixString, uUnique, lpTempFileName);
        }

        // #pragma mark StreamOutputCallback

        internal unsafe static int StreamOutputCallback(void* pvArg, byte* pbData, uint cbData, int fFinal)
        {
            // Writes each streamed chunk to m_callbackFile while that file is open. On the chunk
            // marked final it flushes and closes the file, so later calls write nothing. It
            // returns 1 in every case, including when no file is open, so the stream is never
            // stopped from here.
            if ((m_callbackFile != null) && IsOutputFileOpen(m_callbackFile))
            {
                WriteFileStream(m_callbackFile, (sbyte*)pbData, (int)cbData);
                if (fFinal != 0)
                {
                    FlushFileStream(m_callbackFile);
                    CloseOutputFile(m_callbackFile);
                };
            };
            return (1);
        }

        // #pragma mark ReadInputStream
        /* ******************************************************************* */
        /*  Function..: ReadInputStream                                        */
        /* *******************************************************************  */
        /*  Descr.....: Read the file in chunks and add sized blocks to hash   */

        internal unsafe static int ReadInputStream(std.ce* InputStream, uint InputStreamLength, void* hMsg)
        {
            // Reads InputStreamLength bytes from an open input file in chunks and passes each
            // chunk to CryptMsgUpdate on hMsg. It returns 0 on success. On failure it returns
            // dmtDimatekLastError or -13 and leaves any Win32 error set through SetLastError.
            byte* pb = null;
            uint cb;
            uint cbTotalBytes = 0;
            cb = 0;
            dmtLastError = 0;
            dmtDimatekLastError = 0;

            if (!IsInputFileOpen(InputStream))
            {
                dmtDimatekLastError = -1;
            }
            else
            {
                cbTotalBytes = InputStreamLength; // read in max 10MB per chunk
                // A chunk is at most 10,240,000 bytes, so a smaller file is read in one pass.
                cb = Math.Min(InputStreamLength, 10240000);
                pb = (byte*)dmtAlloc(cb);
                if (pb != null)
                {
                    bool fFailed = false;
                    // The first chunk is read before the loop. Each pass then hands the current
                    // buffer to CryptMsgUpdate and reads the next one.
                    ReadFileStream((std.cd*)InputStream, (sbyte*)pb, (int)cb);
                    while (cbTotalBytes > 0)
                    {
                        // fFinal is 1 only for the chunk that uses up the remaining length.
                        // Example: 25,000,000 bytes give chunks of 10,240,000, 10,240,000 and
                        // 4,520,000, and fFinal is set on the third.
                        if (CryptMsgUpdate(hMsg, pb, cb, (cbTotalBytes <= cb) ? 1 : 0) == 0)
                        {
                            if (pb != null)
                            {
                                dmtFree(pb);
                            };
                            fFailed = true;
                            break;
                        };
                        cbTotalBytes -= cb;
                        // Shrinks the last chunk to what is left, so the final read and update
                        // never go past InputStreamLength.
                        if (cbTotalBytes < cb)
                        {
                            cb = cbTotalBytes;
                        };
                        // The buffer is freed and reallocated for every chunk, so pb never
                        // outlives one CryptMsgUpdate call.
                        if (pb != null)
                        {
                            dmtFree(pb);
                        };
                        if (cbTotalBytes > 0)
                        {
                            pb = (byte*)dmtAlloc(cb);
                            if (pb == null)
                            {
                                fFailed = true;
                                break;
                            };
                            // additinal checking to keep reading
                            ReadFileStream((std.cd*)InputStream, (sbyte*)pb, (int)cb);
                        };
                    };
                    // On success it returns 0 directly and skips the error mapping below.
                    if (!fFailed)
                    {
                        return 0;
                    };
                };
            };

            // Error mapping: a pending Win32 error is saved in dmtLastError. If no module-level
            // code was set, dmtDimatekLastError becomes -1.
            if (GetLastError() != 0)
            {
                if (dmtDimatekLastError == 0)
                {
                    dmtLastError = GetLastError();
                    dmtDimatekLastError = -1;
                }
                else
                {
                    dmtLastError = GetLastError();
                };
            };
            // The saved Win32 error is restored with SetLastError before returning, so the caller
            // can still read it alongside the negative code.
            if (dmtLastError != 0)
            {
                if (dmtDimatekLastError == 0)
                {
                    SetLastError(dmtLastError);
                    return -1;
                };
                SetLastError(dmtLastError);
                return dmtDimatekLastError;
            };
            if (dmtDimatekLastError != 0)
            {
                return dmtDimatekLastError;
            };
            // Reached when a step failed without setting either error value.
            return -13;
        }
        /* ***************************************************************************** */
        /*  PUBLIC..:  Function CreateNseriebin                                          */
        /* ***************************************************************************** */

        internal unsafe static void CreateNserieBin(sbyte* sn, sbyte* sname, sbyte* sdata)
        {
        }

        /// <summary>
        /// Only clears fIsExpired and reads no date, so fIsExpired is false after every gated dmt
        /// call in this file.
        /// </summary>
        internal static void GetExpiredDate()
        {
            fIsExpired = false;
        }

        /// <summary>
        /// Reads the length stored as a 32-bit value at offset 4 of the string object; no
        /// terminator is scanned.
        /// </summary>
        internal unsafe static uint GetStringLength(CSTDSTRING* c)
        {
            return *(uint*)((byte*)c + 4);
        }

        /// <summary>
        /// Stores the container pointer as a 32-bit int in the first slot of c and returns c so the
        /// call can be chained.
        /// </summary>
        internal unsafe static std._Aux_cont* InitAuxCont(std._Aux_cont* c, std._Container_base_aux* _Pcont)
        {
            *(int*)c = (int)_Pcont;
            return (c);
        }

        /// <summary>
        /// Needs no setup and returns c unchanged. DestroyContainerBaseAux below is likewise empty.
        /// </summary>
        internal unsafe static std._Container_base_aux* InitContainerBaseAux(std._Container_base_aux* c)
        {
            return (c);
        }

        internal unsafe static void DestroyContainerBaseAux(std._Container_base_aux* c)
        {
        }

        /// <summary>
        /// Clears the first slot. The nested iterator initializers below (Gd, Gq, Gs) all end here.
        /// </summary>
        internal unsafe static std._Iterator_base_aux* InitIteratorBaseAux(std._Iterator_base_aux* c)
        {
            *(int*)c = 0;
            return (c);
        }

        // #pragma mark CMimeCodeBase
        /* ****************************************************************** */
        /* CLASS..: CMimeCodeBase                                             */
        /* ****************************************************************** */

        internal unsafe static void InitMimeCodeBase(CMimeCodeBase* c, sbyte* pbInput, uint nInputSize, [MarshalAs(UnmanagedType.U1)] bool bEncoding)
        {
            *(int*)((byte*)c + 4) = (int)pbInput;
            *(int*)((byte*)c + 8) = (int)nInputSize;
            *(bool*)((byte*)c + 12) = bEncoding;
        }

        /// <summary>
        /// Sets the flag at offset 16, which lies after the input pointer, size and encoding flag
        /// that InitMimeCodeBase writes at offsets 4, 8 and 12.
        /// </summary>
        internal unsafe static void SetMimeCodeBase64Add(CMimeCodeBase64* c, [MarshalAs(UnmanagedType.U1)] bool bAdd)
        {
            *(bool*)((byte*)c + 16) = bAdd;
        }
        /* ****************************************************************** */
        /* CLASS..: CMIMEBODYPART                                             */
        /* ****************************************************************** */

        internal unsafe static void InitMimeBodyPart(CMIMEBODYPART* c, sbyte* Boundary)
        {
            // A nonzero buffer pointer is released with DeleteBuffer before it is cleared. The
            // first slot must therefore already hold 0 or a live buffer when this runs.
            if (*(int*)c != 0)
            { DeleteBuffer(*(int*)c); };
            *(int*)c = 0;
            *(int*)((byte*)c + 4) = 0;
            // The boundary is kept in the string object at offset 8; the buffer pointer and size
            // at offsets 0 and 4 start empty.
            StdStringAssign((CSTDSTRING*)((byte*)c + 8), Boundary);
        }

        /// <summary>
        /// Returns the stored pointer itself, not a copy, and writes its size to *BufferDim. The
        /// body part keeps ownership of the buffer.
        /// </summary>
        internal unsafe static sbyte* GetMimeBodyPartBuffer(CMIMEBODYPART* c, uint* BufferDim)
        {
            *BufferDim = *(uint*)((byte*)c + 4);
            return *(sbyte**)c;
        }
        /// <summary>
        /// Allocates with NewBuffer and copies *BufferDim bytes. The caller owns the result, and it
        /// stays valid after the part is reinitialized.
        /// </summary>
        internal unsafe static sbyte* CopyMimeBodyPartBuffer(CMIMEBODYPART* c, uint* BufferDim)
        {
            *BufferDim = *(uint*)((byte*)c + 4);
            sbyte* ret = (sbyte*)NewBuffer(*BufferDim);
            memcpy(ret, *(sbyte**)c, *BufferDim);
            return ret;
        }

        /// <summary>
        /// Runs the nested initializers InitIteratorGd, InitIteratorGq, InitIteratorGs and
        /// InitIteratorBaseAux. Together they zero the ints at offsets 0 and 4.
        /// </summary>
        internal unsafe static std.gc.ge* InitTreeIteratorGe(std.gc.ge* c)
        {
            InitIteratorGd(((std.gc.gd*)c));
            return (c);
        }

        /// <summary>
        /// These Destroy routines only cast and forward. Gg reaches DestroyGn through Gj and Gl,
        /// and Gi reaches DestroyGo through Gk and Gm.
        /// </summary>
        internal unsafe static void DestroyGg(std.gg* c)
        {
            DestroyGj((std.gj*)c);
        }

        internal unsafe static void DestroyGi(std.gi* c)
        {
            DestroyGk((std.gk*)c);
        }

        internal unsafe static void DestroyGj(std.gj* c)
        {
            DestroyGl((std.gl*)c);
        }

        internal unsafe static void DestroyGk(std.gk* c)
        {
            DestroyGm((std.gm*)c);
        }

        internal unsafe static void DestroyGl(std.gl* c)
        {
            DestroyGn((std.gn*)c);
        }

        internal unsafe static void DestroyGm(std.gm* c)
        {
            DestroyGo((std.go*)c);
        }

        /// <summary>
        /// Clears all elements first so only the head node at offset 20 remains. It then destroys
        /// the head's left and parent link slots with the allocator at offset 12, frees the head
        /// node with the allocator at offset 8, and nulls the head pointer so a later teardown
        /// finds nothing to free.
        /// </summary>
        internal unsafe static void DestroyTreeFz(std.fz* c)
        {
            ClearFieldList(c);
            DestroyFieldNodePtr((std.gv*)((byte*)c + 12), GlNodeLeft(*(std.gl._Node**)((byte*)c + 20)));
            DestroyFieldNodePtr((std.gv*)((byte*)c + 12), GlNodeParent(*(std.gl._Node**)((byte*)c + 20)));
            DeallocateFieldNode((std.gu*)((byte*)c + 8), *(std.gl._Node**)((byte*)c + 20), 1 /* TRUE */);
            *(std.gl._Node**)((byte*)c + 20) = null;
        }

        /// <summary>
        /// Returns c itself; nothing is copied.
        /// </summary>
        internal unsafe static std.gf* CopyGf(std.gf* c)
        {
            return (c);
        }

        /// <summary>
        /// This two-argument form ignores s and returns c, so assigning through it leaves c
        /// unchanged.
        /// </summary>
        [System.Runtime.CompilerServices.SpecialName]
        internal unsafe static std.gf* CopyGf(std.gf* c, std.gf* s)
        {
            return (c);
        }

        /// <summary>
        /// The left link is the node's first field, so the node's address also serves as the
        /// address of that link.
        /// </summary>
        internal unsafe static std.gm._Node** GmNodeLeft(std.gm._Node* _Pnode)
        {
            return ((std.gm._Node**)_Pnode);
        }

        /// <summary>
        /// Same teardown order as DestroyTreeFz for the body tree. The elements are cleared first,
        /// then the head's left link and the link from GetBodyNodePrev are destroyed, then the head
        /// node is freed and its pointer nulled.
        /// </summary>
        internal unsafe static void DestroyTreeGc(std.gc* c)
        {
            ClearBodyList(c);

            DestroyBodyNodePtr((std.gx*)((byte*)c + 12), GmNodeLeft(*(std.gm._Node**)((byte*)c + 20)));
            DestroyBodyNodePtr((std.gx*)((byte*)c + 12), GetBodyNodePrev(*(std.gm._Node**)((byte*)c + 20)));
            DeallocateBodyNode((std.gw*)((byte*)c + 8), *(std.gm._Node**)((byte*)c + 20), 1 /* TRUE */);
            *(std.gm._Node**)((byte*)c + 20) = null;
        }

        /// <summary>
        /// Returns c itself; nothing is copied.
        /// </summary>
        internal unsafe static std.gh* CopyGh(std.gh* c)
        {
            return (c);
        }
        /// <summary>
        /// Ignores s and returns c, so c keeps its contents.
        /// </summary>
        [System.Runtime.CompilerServices.SpecialName]
        internal unsafe static std.gh* CopyGh(std.gh* c, std.gh* s)
        {
            return (c);
        }

        /// <summary>
        /// Initializes the base part through InitIteratorGq, then zeroes the int at offset 4.
        /// </summary>
        internal unsafe static std.gc.gd* InitIteratorGd(std.gc.gd* c)
        {
            InitIteratorGq(((std.gq*)c));
            *(int*)((byte*)c + 0x4) = 0x0;
            return (c);
        }

        internal unsafe static std.gq* InitIteratorGq(std.gq* c)
        {
            InitIteratorGs(((std.gs*)c));
            return (c);
        }

        internal unsafe static std.gs* InitIteratorGs(std.gs* c)
        {
            InitIteratorBaseAux((std._Iterator_base_aux*)c);
            return (c);
        }

        /// <summary>
        /// The left link sits at offset 0, so the node pointer is reused as the address of that
        /// link.
        /// </summary>
        internal unsafe static std.gl._Node** GlNodeLeft(std.gl._Node* _Pnode)
        {
            return ((std.gl._Node**)_Pnode);
        }

        internal unsafe static std.gl._Node** GlNodeParent(std.gl._Node* _Pnode)
        {
            // The parent link is the second 32-bit field, at offset 4 of the node.
            return ((std.gl._Node**)((byte*)_Pnode + 4));
        }
    }
}
