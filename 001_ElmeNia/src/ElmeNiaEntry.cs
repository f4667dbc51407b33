/*
 * Lets callers pass managed strings to the native card-search and provider functions. Each string
 * is copied into unmanaged Ansi memory and passed to the matching Module1 function. The name and
 * serial buffers are then read back into the ref arguments, and every buffer is freed in a finally
 * block. The integer-only methods forward their arguments unchanged.
 */
using System;
using System.Runtime.InteropServices;
using System.Text;

namespace ElmeNia
{
    /// <summary>
    /// Entry for callers that cannot pass pointers (Visual Basic): strings go to the dmt* functions
    /// as Ansi buffers; name and serial number are in/out buffers read back after the call.
    /// </summary>
    public static class ElmeNiaEntry
    {
        /// <summary>
        /// The name and serial buffers are each 1024 bytes, and one byte is always left for the
        /// terminator, so a value longer than 1023 bytes is truncated.
        /// </summary>
        private const int BufferSize = 1024;

        public static unsafe int SearchCertOnCard(string cspLibraryPath, ref string certificateName, ref string certificateSerialNumber)
        {
            IntPtr path = Marshal.StringToHGlobalAnsi(cspLibraryPath);
            IntPtr name = InOutBuffer(certificateName), serial = InOutBuffer(certificateSerialNumber);
            try
            {
                // The native result is returned unchanged. A 0 means no certificate was found, and
                // a positive n means the certificate at index n - 1.
                int result = Module1.dmtSearchCertonCard((sbyte*)path, (sbyte*)name, (sbyte*)serial);
                // The buffers are read up to the first zero byte, and this happens even when the
                // call fails. Whatever the callee left there therefore replaces the caller's
                // strings.
                certificateName = Marshal.PtrToStringAnsi(name);
                certificateSerialNumber = Marshal.PtrToStringAnsi(serial);
                return result;
            }
            finally { Free(path, name, serial); }
        }

        public static unsafe int SearchCertAndSnOnCardBySlotId(string cspLibraryPath, int slotId, int certIndex, ref string certificateName, ref string certificateSerialNumber)
        {
            IntPtr path = Marshal.StringToHGlobalAnsi(cspLibraryPath);
            IntPtr name = InOutBuffer(certificateName), serial = InOutBuffer(certificateSerialNumber);
            try
            {
                int result = Module1.dmtSearchCertandSnOnCardBySlotId((sbyte*)path, slotId, certIndex, (sbyte*)name, (sbyte*)serial);
                certificateName = Marshal.PtrToStringAnsi(name);
                certificateSerialNumber = Marshal.PtrToStringAnsi(serial);
                return result;
            }
            finally { Free(path, name, serial); }
        }

        public static unsafe int SetProvider(string cspName, uint provType)
        {
            IntPtr name = Marshal.StringToHGlobalAnsi(cspName);
            try { return Module1.dmtSetProvider((sbyte*)name, provType); }
            finally { Free(name); }
        }

        public static void CertIndex(int index) => Module1.dmtCertIndex(index);

        public static void DisablePINGui(int mode) => Module1.dmtDisablePINGui(mode);

        public static int Result(int result) => Module1.dmtResult(result);

        // A zero-filled buffer holding the value, so the callee can write back up to BufferSize - 1 bytes.
        private static IntPtr InOutBuffer(string value)
        {
            // The array starts zero-filled, so the bytes after the copied text end the string. For
            // example, a 5-byte value leaves bytes 5 to 1023 as zero.
            byte[] bytes = new byte[BufferSize];
            if (value != null)
            {
                byte[] text = Encoding.Default.GetBytes(value);
                Array.Copy(text, bytes, Math.Min(text.Length, BufferSize - 1));
            }
            IntPtr buffer = Marshal.AllocHGlobal(BufferSize);
            Marshal.Copy(bytes, 0, buffer, BufferSize);
            return buffer;
        }

        private static void Free(params IntPtr[] buffers)
        {
            // Zero pointers are skipped, so FreeHGlobal is only called on buffers that were
            // actually allocated.
            foreach (IntPtr buffer in buffers)
                if (buffer != IntPtr.Zero) Marshal.FreeHGlobal(buffer);
        }
    }
}
