/*
 * Handles MIME headers laid out as native structures. Field names are unmanaged ANSI constants,
 * and a header's fields sit in a circular, doubly linked list that is searched and appended to by
 * offset. Codecs are allocated with a type code in their first slot. CodecOutput reads the input
 * pointer, size and flags from them and computes base64, an RFC 2047 encoded word or a plain copy
 * in managed code. CodecGetOutputLength and CodecGetOutput each recompute that output from
 * scratch.
 */
using System;
using System.Runtime.InteropServices;
using System.Text;

namespace ElmeNia
{
    // MIME header fields and the transfer and field codecs.
    internal unsafe partial class Module1
    {
        /// <summary>
        /// Each string is allocated once and never freed, so callers must not free the returned
        /// pointers.
        /// </summary>
        private static readonly sbyte* s_ContentType = (sbyte*)Marshal.StringToHGlobalAnsi("Content-Type");
        private static readonly sbyte* s_TransferEncoding = (sbyte*)Marshal.StringToHGlobalAnsi("Content-Transfer-Encoding");
        private static readonly sbyte* s_Description = (sbyte*)Marshal.StringToHGlobalAnsi("Content-Description");
        private static readonly sbyte* s_Disposition = (sbyte*)Marshal.StringToHGlobalAnsi("Content-Disposition");
        private static readonly sbyte* s_NewLine = (sbyte*)Marshal.StringToHGlobalAnsi("\r\n");

        internal static sbyte* ContentTypeFieldName() { return s_ContentType; }
        internal static sbyte* TransferEncodingFieldName() { return s_TransferEncoding; }
        internal static sbyte* DescriptionFieldName() { return s_Description; }
        internal static sbyte* DispositionFieldName() { return s_Disposition; }

        // Puts a line break between the strings of a multi-string.
        internal static void StdStringAppendNewLine(CSTDSTRING* str) { StdStringAppend(str, s_NewLine); }

        // Linear white space.
        internal static bool IsLinearWhiteSpace(byte ch) { return ch == 32 || ch == 9 || ch == 13 || ch == 10; }

        // The MIME tspecials.
        internal static bool IsTSpecial(byte ch) { return ch != 0 && "()<>@,;:\\\"/[]?=".IndexOf((char)ch) >= 0; }

        // The field of that name in the header's list, or null.
        private static CMimeField* FindField(CMimeHeader* header, sbyte* name)
        {
            // The field list starts at header offset 4, and the list's head sentinel is at 20
            // within it, hence offset 24. A null head means no field was ever added.
            std.gl._Node* head = (std.gl._Node*)*(int*)((byte*)header + 24);
            if (head == null) return null;
            // The list is circular. The walk starts at the sentinel's successor and stops on
            // returning to the sentinel.
            for (std.gl._Node* node = (std.gl._Node*)*(int*)GlNodeLeft(head); node != head; node = (std.gl._Node*)*(int*)GlNodeLeft(node))
            {
                CMimeField* field = GetNodeField(node);
                // The name string at field offset 0 is compared by length first, then
                // case-insensitively. So "content-type" matches "Content-Type" but "Content-Types"
                // does not. The first match wins.
                if (BasicStringLength((std.cc*)field) == strlen(name) && _strnicmp(GetFieldName(field), name, strlen(name)) == 0)
                    return field;
            }
            return null;
        }

        // GetFieldValue: the value of the named field, or null.
        internal static sbyte* MimeHeaderGetFieldValue(CMimeHeader* header, sbyte* name)
        {
            CMimeField* field = FindField(header, name);
            // Returns the stored value as is, without decoding it.
            return field == null ? null : MimeFieldGetRawValue(field);
        }

        // SetFieldValue: sets the named field, appending it to the list when absent.
        internal static void MimeHeaderSetFieldValue(CMimeHeader* header, sbyte* name, sbyte* value, sbyte* charset)
        {
            CMimeField* field = FindField(header, name);
            if (field == null)
            {
                std.fz* list = GetFieldList(header);
                std.gu* alloc = (std.gu*)((byte*)list + 8);
                std.gl._Node* head = (std.gl._Node*)*(int*)((byte*)list + 20);
                if (head == null)
                {
                    // A new sentinel linked to itself both ways is an empty list.
                    head = AllocateFieldNode(alloc, 1);
                    *(int*)GlNodeLeft(head) = (int)head;
                    *(int*)GlNodeParent(head) = (int)head;
                    *(int*)((byte*)list + 20) = (int)head;
                }
                // The new node goes in just before the sentinel, at the tail. Its next is the head
                // and its prev is the old last node, then the neighbours point back to it and the
                // count at offset 24 rises by one.
                std.gl._Node* node = AllocateFieldNode(alloc, 1);
                std.gl._Node* last = (std.gl._Node*)*(int*)GlNodeParent(head);
                *(int*)GlNodeLeft(node) = (int)head;
                *(int*)GlNodeParent(node) = (int)last;
                *(int*)GlNodeLeft(last) = (int)node;
                *(int*)GlNodeParent(head) = (int)node;
                *(int*)((byte*)list + 24) += 1;
                field = GetNodeField(node);
                // The name is set only for a new field, so an existing field keeps its original
                // spelling.
                SetFieldName(field, name);
            }
            SetFieldValue(field, value);
            // A null charset is stored as the shared empty string.
            SetFieldCharset(field, charset != null ? charset : s_empty);
        }

        private static readonly string[] s_mediaTypes = { "text", "image", "audio", "video", "application", "multipart", "message" };

        // GetMediaType: 0 text (also when no Content-Type is set), then image, audio, video,
        // application, multipart, message; 7 for any other.
        internal static uint MimeHeaderGetMediaType(CMimeHeader* header)
        {
            sbyte* type = MimeHeaderGetFieldValue(header, ContentTypeFieldName());
            if (type == null) return 0;
            // Leading white space is trimmed and matching is by prefix. So " Multipart/mixed"
            // gives 5 and "x-custom" gives 7.
            string value = new string(type).TrimStart();
            for (int i = 0; i < s_mediaTypes.Length; i++)
                if (value.StartsWith(s_mediaTypes[i], StringComparison.OrdinalIgnoreCase)) return (uint)i;
            return 7;
        }

        // Copy-constructs a field in place.
        internal static void CopyConstructField(CMimeField* dest, CMimeField* src)
        {
            // Zeroing first makes CopyField start from empty members.
            memset(dest, 0, (uint)sizeof(CMimeField));
            CopyField(dest, src);
        }

        // Destructs a body part: its buffer and its boundary string.
        internal static void DestructBodyPart(CMIMEBODYPART* part)
        {
            // The buffer at offset 0 is released and its slot zeroed, then the boundary string at
            // 8 is destructed.
            DeleteBuffer(*(int*)part);
            *(int*)part = 0;
            StdStringDestruct((CSTDSTRING*)((byte*)part + 8));
        }

        // Codecs: slot 0 says which: 0 plain copy, 1 base64, 2 header field (RFC 2047).
        private const int CodePlain = 0, CodeBase64 = 1, CodeField = 2;

        // CreateCodeObject for a Content-Transfer-Encoding; null for one it does not know.
        internal static CMimeCodeBase* CreateCodeObject(sbyte* encoding)
        {
            // The name is trimmed and lower-cased, so " Base64 " matches. A null pointer counts as
            // the empty name and gets a plain codec.
            string name = encoding == null ? "" : new string(encoding).Trim().ToLowerInvariant();
            if (name == "base64")
            {
                // The object is allocated at the base64 size of 20 bytes so that it has room for
                // the flag at 16, which CodecOutput reads to choose line breaks.
                CMimeCodeBase* codec = (CMimeCodeBase*)@new((uint)sizeof(CMimeCodeBase64));
                *(int*)codec = CodeBase64;
                SetMimeCodeBase64Add((CMimeCodeBase64*)codec, true);
                return codec;
            }
            if (name == "" || name == "7bit" || name == "8bit" || name == "binary")
                return (CMimeCodeBase*)@new((uint)sizeof(CMimeCodeBase));
            // Any other name, such as "quoted-printable", gives null.
            return null;
        }

        // CreateFieldCodeObject: one codec serves every field name.
        internal static CFieldCodeBase* CreateFieldCodeObject(sbyte* fieldName)
        {
            CFieldCodeBase* codec = (CFieldCodeBase*)@new((uint)sizeof(CFieldCodeBase));
            *(int*)codec = CodeField;
            return codec;
        }

        // The output of a codec for its input (4 input, 8 size, 12 encoding).
        private static byte[] CodecOutput(CMimeCodeBase* codec)
        {
            // The input pointer is at 4 and its size at 8. A size of 0 skips the copy, so the
            // pointer is not read.
            byte[] input = new byte[*(int*)((byte*)codec + 8)];
            if (input.Length > 0) Marshal.Copy((IntPtr)(*(int*)((byte*)codec + 4)), input, 0, input.Length);
            bool encoding = *(bool*)((byte*)codec + 12);
            switch (*(int*)codec)
            {
                case CodeBase64:
                    if (encoding)
                        return Encoding.ASCII.GetBytes(Convert.ToBase64String(input,
                            *(bool*)((byte*)codec + 16) ? Base64FormattingOptions.InsertLineBreaks : Base64FormattingOptions.None));
                    // size starts as the bound on the decoded length and comes back as the count
                    // written. The array is then shrunk to that count.
                    int size = Base64DecodeGetRequiredLength(input.Length);
                    byte[] decoded = new byte[size];
                    fixed (byte* src = input, dest = decoded)
                        Base64Decode((sbyte*)src, input.Length, dest, &size);
                    Array.Resize(ref decoded, size);
                    return decoded;
                case CodeField:
                    string charset = new string(FieldCodeGetCharset((CFieldCodeBase*)codec));
                    // Decoding, an empty charset or all-ASCII input returns the bytes unchanged.
                    // Encoded words are not parsed when decoding.
                    if (!encoding || charset.Length == 0 || Array.TrueForAll(input, b => b < 128)) return input;
                    // For example, charset "utf-8" with the bytes C3 A9 gives "=?utf-8?B?w6k=?=".
                    return Encoding.ASCII.GetBytes("=?" + charset + "?B?" + Convert.ToBase64String(input) + "?=");
                default:
                    return input;
            }
        }

        // GetOutputLength.
        internal static uint CodecGetOutputLength(CMimeCodeBase* codec) { return (uint)CodecOutput(codec).Length; }

        // GetOutput: copies at most nMaxSize bytes and returns how many.
        internal static uint CodecGetOutput(CMimeCodeBase* codec, byte* output, uint nMaxSize)
        {
            byte[] data = CodecOutput(codec);
            // The copy is cut at nMaxSize without a terminator. A 10-byte output with nMaxSize 4
            // copies and returns 4, and the rest is lost.
            int count = (int)Math.Min((uint)data.Length, nMaxSize);
            Marshal.Copy(data, 0, (IntPtr)output, count);
            return (uint)count;
        }

        // The trace window is a Windows window: not opened here, the trace keeps to its file.
        internal static void CreateTraceWindow(CTraceMaker* self) { }
    }
}
