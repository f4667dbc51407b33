/*
 * Encrypts and decrypts short ANSI strings and whole files for a native-style caller that passes
 * byte pointers and reads integer status codes. The string entries reduce to EncryptString or
 * DecryptString. These derive a DES key and IV from a password string through DesCbc and carry the
 * ciphertext as hexadecimal text. The file entries read the whole file into memory, transform it
 * and write the result to the output path. Run guards the work: a null pointer gives -2 before
 * anything is read, and cryptographic, format or I/O exceptions become -13, while any other
 * exception propagates.
 */
using System;
using System.IO;
using System.Runtime.InteropServices;
using System.Security.Cryptography;
using System.Text;

namespace ElmeNia
{
    // Keys, passwords and permissions: DES in CBC mode, written as hexadecimal text; files: RC4 and DES.
    // Each answers 0, -2 for a missing argument, -13 when the data cannot be processed.
    internal unsafe partial class Module1
    {
        private static string Ansi(sbyte* text) { return new string(text); }

        // Key and IV are the two halves of the MD5 of the password.
        private static byte[] DesCbc(bool encrypt, string password, byte[] data)
        {
            byte[] hash;
            // The password bytes come from the default ANSI code page. MD5 yields 16 bytes, so the
            // first 8 become the key and the last 8 the IV.
            using (MD5 md5 = MD5.Create()) hash = md5.ComputeHash(Encoding.Default.GetBytes(password));
            byte[] key = new byte[8], iv = new byte[8];
            Array.Copy(hash, 0, key, 0, 8);
            Array.Copy(hash, 8, iv, 0, 8);
            using (DES des = DES.Create())
            using (ICryptoTransform transform = encrypt ? des.CreateEncryptor(key, iv) : des.CreateDecryptor(key, iv))
                return transform.TransformFinalBlock(data, 0, data.Length);
        }

        private static int Run(Func<int> work, params IntPtr[] arguments)
        {
            // The pointers are checked here, before work runs, because the lambdas dereference
            // them at once.
            if (Array.IndexOf(arguments, IntPtr.Zero) >= 0) return -2;
            try { return work(); }
            catch (Exception e) when (e is CryptographicException || e is FormatException || e is IOException) { return -13; }
        }

        private static int EncryptString(string password, sbyte* data, sbyte* pszBuf)
        {
            sbyte* d = data, b = pszBuf;
            // BitConverter gives "AB-CD-..." and the dashes are removed, leaving two uppercase hex
            // characters per byte. For example, 5 input bytes pad to 8 and come out as 16
            // characters.
            return Run(() => { WriteAnsi(b, BitConverter.ToString(DesCbc(true, password, Encoding.Default.GetBytes(Ansi(d)))).Replace("-", "")); return 0; },
                (IntPtr)data, (IntPtr)pszBuf);
        }

        private static int DecryptString(string password, sbyte* hexData, sbyte* pszBuf)
        {
            sbyte* d = hexData, b = pszBuf;
            return Run(() =>
            {
                string hex = Ansi(d);
                // An odd length cannot be split into byte pairs. A non-hex pair makes
                // Convert.ToByte throw FormatException, which also gives -13.
                if (hex.Length % 2 != 0) return -13;
                byte[] data = new byte[hex.Length / 2];
                // For example, "0AFF" becomes the bytes 0x0A and 0xFF.
                for (int i = 0; i < data.Length; i++) data[i] = Convert.ToByte(hex.Substring(2 * i, 2), 16);
                WriteAnsi(b, Encoding.Default.GetString(DesCbc(false, password, data)));
                return 0;
            }, (IntPtr)hexData, (IntPtr)pszBuf);
        }

        internal static int EncryptPassword(sbyte* pszName, sbyte* pszPwd, sbyte* pszBuf)
        {
            // The name is checked here because Ansi would read it before Run sees it. The name
            // keys the encryption of the password.
            return pszName == null ? -2 : EncryptString(Ansi(pszName), pszPwd, pszBuf);
        }

        internal static int EncryptPerms(sbyte* pszName, sbyte* pszPerms, sbyte* pszPwd, sbyte* pszBuf)
        {
            // The key source is the two strings joined, so name "ab" with password "cd" and name
            // "a" with password "bcd" give the same key.
            return pszName == null || pszPwd == null ? -2 : EncryptString(Ansi(pszName) + Ansi(pszPwd), pszPerms, pszBuf);
        }

        internal static int DecryptPerms(sbyte* pszData, sbyte* pszName, sbyte* pszPwd, sbyte* pszBuf)
        {
            return pszName == null || pszPwd == null ? -2 : DecryptString(Ansi(pszName) + Ansi(pszPwd), pszData, pszBuf);
        }

        internal static int EncryptKey(sbyte* pszKey, sbyte* pszPwd, sbyte* pszBuf)
        {
            // pszPwd is the key source and pszKey is the data, the reverse of the parameter order.
            return pszPwd == null ? -2 : EncryptString(Ansi(pszPwd), pszKey, pszBuf);
        }

        internal static int DecryptKey(sbyte* pszKey, sbyte* pszPwd, sbyte* pszBuf)
        {
            return pszPwd == null ? -2 : DecryptString(Ansi(pszPwd), pszKey, pszBuf);
        }

        internal static uint DesCbc2EncString32(sbyte* pszData, sbyte* pwd, sbyte* pszBuf)
        {
            // The cast turns -2 into 4294967294 and -13 into 4294967283.
            return (uint)(pwd == null ? -2 : EncryptString(Ansi(pwd), pszData, pszBuf));
        }

        internal static int DesCbc2DecString32(sbyte* pszData, sbyte* pwd, sbyte* pszBuf)
        {
            return pwd == null ? -2 : DecryptString(Ansi(pwd), pszData, pszBuf);
        }

        // len random bytes.
        internal static int RndCreateKey(sbyte* pszBuf, int len)
        {
            // A len of 0 passes: the array is empty, nothing is copied and the result is 0.
            if (pszBuf == null || len < 0) return -2;
            byte[] key = new byte[len];
            using (RandomNumberGenerator random = RandomNumberGenerator.Create()) random.GetBytes(key);
            // These are raw bytes with no terminator written, and they may include zeros.
            Marshal.Copy(key, 0, (IntPtr)pszBuf, len);
            return 0;
        }

        // A random 128-bit key as 32 hexadecimal characters.
        internal static int CreateRndKey(sbyte* pszBuf)
        {
            if (pszBuf == null) return -2;
            byte[] key = new byte[16];
            using (RandomNumberGenerator random = RandomNumberGenerator.Create()) random.GetBytes(key);
            // 16 bytes become 32 uppercase hex characters.
            WriteAnsi(pszBuf, BitConverter.ToString(key).Replace("-", ""));
            return 0;
        }

        // RC4 with the password as key: the same call encrypts and decrypts.
        internal static int RC4CryptFile(sbyte* pszInFile, sbyte* pszOutFile, sbyte* pszPwd)
        {
            sbyte* inFile = pszInFile, outFile = pszOutFile, pwd = pszPwd;
            return Run(() =>
            {
                byte[] key = Encoding.Default.GetBytes(Ansi(pwd));
                // An empty password string is rejected here, inside Run, with the same -2 as a
                // null pointer.
                if (key.Length == 0) return -2;
                byte[] data = File.ReadAllBytes(Ansi(inFile));
                byte[] s = new byte[256];
                for (int i = 0; i < 256; i++) s[i] = (byte)i;
                // This is the key schedule. Key bytes repeat cyclically, so a 5-byte key uses
                // key[0] again at i = 5.
                for (int i = 0, j = 0; i < 256; i++)
                {
                    j = (j + s[i] + key[i % key.Length]) & 255;
                    byte t = s[i]; s[i] = s[j]; s[j] = t;
                }
                // Each byte is XORed with the next keystream byte, and the keystream depends only
                // on the key. The array is changed in place.
                for (int n = 0, i = 0, j = 0; n < data.Length; n++)
                {
                    i = (i + 1) & 255;
                    j = (j + s[i]) & 255;
                    byte t = s[i]; s[i] = s[j]; s[j] = t;
                    data[n] ^= s[(s[i] + s[j]) & 255];
                }
                // The input is fully read before writing, so the output may name the input file.
                File.WriteAllBytes(Ansi(outFile), data);
                return 0;
            }, (IntPtr)pszInFile, (IntPtr)pszOutFile, (IntPtr)pszPwd);
        }

        internal static int iclEncryptFile(sbyte* pszSrcFile, sbyte* pszDstFile, sbyte* pszKey)
        {
            sbyte* src = pszSrcFile, dst = pszDstFile, key = pszKey;
            // This runs the whole file through DesCbc with the key text as its password. The
            // output grows to the next multiple of 8, or by a full 8 bytes when the length is
            // already a multiple.
            return Run(() => { File.WriteAllBytes(Ansi(dst), DesCbc(true, Ansi(key), File.ReadAllBytes(Ansi(src)))); return 0; },
                (IntPtr)pszSrcFile, (IntPtr)pszDstFile, (IntPtr)pszKey);
        }
    }
}
