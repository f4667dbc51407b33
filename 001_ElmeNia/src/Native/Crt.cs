/*
 * Managed versions of C run-time calls let the rest of Module1 keep working with raw pointers.
 * Heap blocks come from the unmanaged global heap, and string routines work on NUL-terminated
 * sbyte buffers with no bounds checks. Memory from malloc, @new or _strdup is released with free
 * or one of its wrappers. _gmtime64, _localtime64 and the mktime pair all write through one static
 * tm, so each call overwrites the previous result.
 */
using System;
using System.Runtime.InteropServices;

namespace ElmeNia
{
    // The C run-time functions the library calls, in managed code.
    internal unsafe partial class Module1
    {
        internal static void* malloc(uint size)
        {
            // A size of 0 is raised to 1 so that a distinct, freeable block comes back.
            // AllocHGlobal throws OutOfMemoryException rather than returning null.
            return (void*)Marshal.AllocHGlobal((IntPtr)(long)Math.Max(size, 1U));
        }

        internal static void free(void* p)
        {
            // Null is ignored, as in C.
            if (p != null) Marshal.FreeHGlobal((IntPtr)p);
        }

        // operator new / delete: zero-filled memory.
        internal static void* @new(uint size)
        {
            void* p = malloc(size);
            memset(p, 0, size);
            return p;
        }

        internal static void delete(void* p) { free(p); }

        internal static void* NewBuffer(uint size) { return @new(size); }
        internal static void DeleteBuffer(void* p) { free(p); }
        internal static void DeleteBuffer(int p) { free((void*)p); }
        internal static void dmtFree(int pObj) { dmtFree((void*)pObj); }

        // std::allocator<T>::allocate for list nodes (92 and 12 bytes) and the 4-byte _Aux_cont.
        internal static void* AllocateFieldNodeMemory(uint count, uint hint) { return @new(count * (uint)sizeof(std.gl._Node)); }
        internal static void* AllocateBodyNodeMemory(uint count, uint hint) { return @new(count * (uint)sizeof(std.gm._Node)); }
        internal static void* AllocateAuxContMemory(uint count, uint hint) { return @new(count * (uint)sizeof(std._Aux_cont)); }

        internal static void* memcpy(void* dest, void* src, uint count)
        {
            Buffer.MemoryCopy(src, dest, count, count);
            return dest;
        }

        internal static void* memset(void* dest, int value, uint count)
        {
            // Only the low byte of value is stored, so 0x141 fills with 0x41.
            for (uint i = 0; i < count; i++) ((byte*)dest)[i] = (byte)value;
            return dest;
        }

        internal static uint strlen(sbyte* s)
        {
            uint n = 0;
            while (s[n] != 0) n++;
            return n;
        }

        internal static sbyte* strcpy(sbyte* dest, sbyte* src)
        {
            // Adding one to the length copies the terminator too.
            memcpy(dest, src, strlen(src) + 1);
            return dest;
        }

        internal static sbyte* strcat(sbyte* dest, sbyte* src)
        {
            strcpy(dest + strlen(dest), src);
            return dest;
        }

        // Returns 0, or 34 (ERANGE) leaving dest empty when the result does not fit.
        internal static int strcat_s(sbyte* dest, ulong size, sbyte* src)
        {
            // size counts the terminator. For dest "ab" and src "cde" the need is 2 + 3 + 1 = 6,
            // so size 6 succeeds, while size 5 empties dest and returns 34.
            if (strlen(dest) + strlen(src) + 1 > size)
            {
                *dest = 0;
                return 34;
            }
            strcat(dest, src);
            return 0;
        }

        internal static sbyte* CrtStrchr(sbyte* s, int ch)
        {
            for (; ; s++)
            {
                // The match test comes before the terminator test, so ch 0 returns a pointer to
                // the terminator, as C strchr does.
                if (*s == (sbyte)ch) return s;
                if (*s == 0) return null;
            }
        }

        internal static sbyte* CrtStrstr(sbyte* s, sbyte* sub)
        {
            // An empty sub gives n 0, so s itself is returned.
            uint n = strlen(sub);
            for (; ; s++)
            {
                uint i = 0;
                while (i < n && s[i] == sub[i]) i++;
                if (i == n) return s;
                if (*s == 0) return null;
            }
        }

        internal static sbyte* _strdup(sbyte* s)
        {
            if (s == null) return null;
            // The copy lives in malloc memory and must be released with free.
            return strcpy((sbyte*)malloc(strlen(s) + 1), s);
        }

        private static int ToLower(sbyte c)
        {
            // Only ASCII A to Z are lowered. Other bytes are returned as 0 to 255, so a byte above
            // 127 sorts after every letter.
            return c >= 'A' && c <= 'Z' ? c + 32 : (byte)c;
        }

        internal static int _strnicmp(sbyte* a, sbyte* b, uint count)
        {
            for (uint i = 0; i < count; i++)
            {
                int d = ToLower(a[i]) - ToLower(b[i]);
                // Equal lowered bytes with a[i] zero mean both strings ended, so the loop stops
                // there.
                if (d != 0 || a[i] == 0) return d;
            }
            return 0;
        }

        internal static int _memicmp(sbyte* a, sbyte* b, uint count)
        {
            for (uint i = 0; i < count; i++)
            {
                // Terminators do not stop this comparison; exactly count bytes are read from each
                // buffer.
                int d = ToLower(a[i]) - ToLower(b[i]);
                if (d != 0) return d;
            }
            return 0;
        }

        internal static sbyte* _strlwr(sbyte* s)
        {
            for (sbyte* p = s; *p != 0; p++) *p = (sbyte)ToLower(*p);
            return s;
        }

        internal static sbyte* _strrev(sbyte* s)
        {
            // For an empty string b starts before a, so nothing is swapped.
            for (sbyte* a = s, b = s + strlen(s) - 1; a < b; a++, b--)
            {
                sbyte t = *a; *a = *b; *b = t;
            }
            return s;
        }

        // Copies count bytes, stopping after a terminator.
        internal static byte* _mbsnbcpy(byte* dest, byte* src, uint count)
        {
            uint i = 0;
            for (; i < count && src[i] != 0; i++) dest[i] = src[i];
            // The rest of dest is zero-filled up to count. When src has count or more characters,
            // dest gets no terminator.
            for (; i < count; i++) dest[i] = 0;
            return dest;
        }

        // Time: seconds since 1970 (UTC); tm as in C (year - 1900, month 0-11).
        private static readonly tm* s_tm = (tm*)Marshal.AllocHGlobal(sizeof(tm));
        private static readonly DateTime s_epoch = new DateTime(1970, 1, 1, 0, 0, 0, DateTimeKind.Utc);

        internal static long _time64(long* t)
        {
            // The cast drops the fraction of a second.
            long now = (long)(DateTime.UtcNow - s_epoch).TotalSeconds;
            if (t != null) *t = now;
            return now;
        }

        private static tm* ToTm(DateTime d, bool dst)
        {
            // DayOfWeek already counts Sunday as 0, and tm_yday is made zero-based.
            s_tm->tm_sec = d.Second; s_tm->tm_min = d.Minute; s_tm->tm_hour = d.Hour;
            s_tm->tm_mday = d.Day; s_tm->tm_mon = d.Month - 1; s_tm->tm_year = d.Year - 1900;
            s_tm->tm_wday = (int)d.DayOfWeek; s_tm->tm_yday = d.DayOfYear - 1; s_tm->tm_isdst = dst ? 1 : 0;
            return s_tm;
        }

        internal static tm* _gmtime64(long* t)
        {
            // t must be non-null. A value outside DateTime's year range throws
            // ArgumentOutOfRangeException.
            return ToTm(s_epoch.AddSeconds(*t), false);
        }

        internal static tm* _localtime64(long* t)
        {
            DateTime local = s_epoch.AddSeconds(*t).ToLocalTime();
            return ToTm(local, local.IsDaylightSavingTime());
        }

        // Normalises out-of-range fields as mktime does, and fills in the week and year day.
        private static long FromTm(tm* t, DateTimeKind kind)
        {
            // Adding the fields one at a time carries any overflow into larger units: tm_mon 13
            // lands in February of the following year, and tm_mday 0 gives the previous month's
            // last day. The caller's tm_isdst is not read.
            DateTime d = new DateTime(1900, 1, 1, 0, 0, 0, kind).AddYears(t->tm_year).AddMonths(t->tm_mon)
                .AddDays(t->tm_mday - 1).AddHours(t->tm_hour).AddMinutes(t->tm_min).AddSeconds(t->tm_sec);
            *t = *ToTm(d, kind == DateTimeKind.Local && d.IsDaylightSavingTime());
            // For Local kind the time is converted from the local zone to UTC before the seconds
            // are counted.
            return (long)(d.ToUniversalTime() - s_epoch).TotalSeconds;
        }

        internal static long _mkgmtime64(tm* t) { return FromTm(t, DateTimeKind.Utc); }
        internal static long _mktime64(tm* t) { return FromTm(t, DateTimeKind.Local); }
    }
}
