/*
 * Emulates the parts of std::string, the file streams, the list bases and the ATL COM smart
 * pointers that Module1 reads by offset. A string keeps a heap buffer pointer at 4, with size and
 * capacity at 20 and 24, and each assignment swaps in a newly allocated exact-size buffer. A file
 * stream's first slot holds a number that indexes a static table of FileStream objects. Smart
 * pointers hold a raw interface pointer whose reference count goes through Marshal.AddRef and
 * Marshal.Release.
 */
using System.Collections.Generic;
using System.IO;
using System.Runtime.InteropServices;

namespace ElmeNia
{
    // std::string, the file streams and the ATL smart pointers the library calls.
    internal unsafe partial class Module1
    {
        /// <summary>
        /// This is the shared text for strings with no buffer. Callers must not write to it or free
        /// it.
        /// </summary>
        private static readonly sbyte* s_empty = (sbyte*)Marshal.StringToHGlobalAnsi("");

        // std.cc (28 bytes): 4 heap buffer, 20 size, 24 capacity.
        internal static sbyte* BasicStringCStr(std.cc* s)
        {
            sbyte* p = *(sbyte**)((byte*)s + 4);
            // A string whose buffer is null, whether freshly zeroed or freed, reads as "" rather
            // than null.
            if (p == null) return s_empty;
            return p;
        }

        internal static sbyte* BasicStringData(std.cc* s) { return BasicStringCStr(s); }
        internal static uint BasicStringLength(std.cc* s) { return *(uint*)((byte*)s + 20); }
        /// <summary>
        /// The index is not checked against the length, so callers must keep it below
        /// BasicStringLength.
        /// </summary>
        internal static sbyte* BasicStringAt(std.cc* s, uint index) { return BasicStringCStr(s) + index; }

        internal static void BasicStringAssign(std.cc* s, sbyte* text, uint count)
        {
            // The new buffer is filled before the old one is freed, so text may point into s
            // itself. Assigning "abc" allocates 4 bytes and sets both size and capacity to 3.
            sbyte* p = (sbyte*)@new(count + 1);
            memcpy(p, text, count);
            BasicStringFree(s);
            *(sbyte**)((byte*)s + 4) = p;
            *(uint*)((byte*)s + 20) = count;
            *(uint*)((byte*)s + 24) = count;
        }

        internal static void BasicStringAssign(std.cc* s, sbyte* text) { BasicStringAssign(s, text, strlen(text)); }
        internal static void BasicStringAssign(std.cc* s, std.cc* other) { BasicStringAssign(s, BasicStringCStr(other), BasicStringLength(other)); }

        internal static void BasicStringFree(std.cc* s)
        {
            // After this, CStr returns the shared empty string and the length reads 0.
            free(*(sbyte**)((byte*)s + 4));
            *(sbyte**)((byte*)s + 4) = null;
            *(uint*)((byte*)s + 20) = 0;
            *(uint*)((byte*)s + 24) = 0;
        }

        internal static void BasicStringDestruct(std.cc* s) { BasicStringFree(s); }

        // find(ch, offset): the index, or npos.
        internal static uint BasicStringFind(std.cc* s, int ch, uint offset)
        {
            // An offset at or past the length returns npos at once. The comparison is on sbyte, so
            // ch 233 becomes -23 and matches the byte 0xE9.
            for (uint i = offset; i < BasicStringLength(s); i++)
                if (BasicStringCStr(s)[i] == (sbyte)ch) return i;
            // This is uint.MaxValue, 4294967295.
            return *BasicStringNpos;
        }

        // File streams: the slot at 0 holds the number of an open file in this table.
        private static readonly Dictionary<int, FileStream> s_files = new Dictionary<int, FileStream>();

        private static FileStream StreamOf(int* slot)
        {
            FileStream file;
            // A null slot or an unknown number gives null. Read, write, flush and close use the
            // result directly, so they need an open stream.
            return slot != null && s_files.TryGetValue(*slot, out file) ? file : null;
        }

        internal static bool IsInputFileOpen(std.ce* s) { return StreamOf((int*)s) != null; }
        internal static bool IsOutputFileOpen(std.cl* s) { return StreamOf((int*)s) != null; }

        internal static void ReadFileStream(std.cd* s, sbyte* buffer, int count)
        {
            byte[] data = new byte[count];
            // Read may return fewer than count bytes. Only those are copied, and the rest of the
            // buffer is left as it was.
            int read = StreamOf((int*)s).Read(data, 0, count);
            Marshal.Copy(data, 0, (System.IntPtr)buffer, read);
        }

        internal static void WriteFileStream(std.cl* s, sbyte* buffer, int count)
        {
            byte[] data = new byte[count];
            Marshal.Copy((System.IntPtr)buffer, data, 0, count);
            StreamOf((int*)s).Write(data, 0, count);
        }

        internal static void FlushFileStream(std.cl* s) { StreamOf((int*)s).Flush(); }

        internal static void CloseOutputFile(std.cl* s)
        {
            StreamOf((int*)s).Dispose();
            // The table entry is removed after disposal, but the slot keeps its number.
            s_files.Remove(*(int*)s);
        }

        // List bases: the container base holds nothing of its own.
        internal static void DestroyGn(std.gn* c) { DestroyContainerBaseAux((std._Container_base_aux*)c); }
        internal static void DestroyGo(std.go* c) { DestroyContainerBaseAux((std._Container_base_aux*)c); }

        // ATL CComPtr: the interface pointer at 0, reference counted.
        private static void ReleasePtr(int* slot)
        {
            // A zero pointer is skipped and the slot keeps its value.
            if (*slot != 0) Marshal.Release((System.IntPtr)(*slot));
        }

        internal static void ReleaseUnknownComPtrBase(ATL.cf* c) { ReleasePtr((int*)c); }
        internal static void ReleaseStreamComPtrBase(ATL.cj* c) { ReleasePtr((int*)c); }
        internal static void ReleaseXmlWriterComPtrBase(ATL.cg* c) { ReleasePtr((int*)c); }
        internal static void ReleaseXmlReaderComPtrBase(ATL.hj* c) { ReleasePtr((int*)c); }

        /// <summary>
        /// c is treated as uninitialised and whatever it held is overwritten. The AddRef gives the
        /// copy its own reference.
        /// </summary>
        internal static ATL.cg* CopyXmlWriterComPtrBase(ATL.cg* c, int lp)
        {
            *(int*)c = lp;
            if (lp != 0) Marshal.AddRef((System.IntPtr)lp);
            return c;
        }

        internal static ATL.cj* CopyStreamComPtrBase(ATL.cj* c, int lp)
        {
            *(int*)c = lp;
            if (lp != 0) Marshal.AddRef((System.IntPtr)lp);
            return c;
        }

        // AtlComPtrAssign.
        internal static IUnknown* ComPtrAssign(IUnknown** pp, IUnknown* lp)
        {
            // AddRef comes before Release so that reassigning the pointer already held cannot drop
            // its count to zero in between.
            if (lp != null) Marshal.AddRef((System.IntPtr)lp);
            if (*pp != null) Marshal.Release((System.IntPtr)(*pp));
            *pp = lp;
            return lp;
        }
    }
}
