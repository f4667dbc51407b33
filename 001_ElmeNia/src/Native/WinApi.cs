/*
 * Each declaration is a static extern P/Invoke member of the partial class Module1, so the class's
 * other members call these functions as their own. Every parameter is a raw pointer or a number,
 * and nothing is marshalled. Callers must pin or allocate the memory themselves, and must pass
 * null-terminated ANSI byte strings to the functions ending in A.
 */
using System.Runtime.InteropServices;

namespace ElmeNia
{
    // Windows API calls of the library.
    internal unsafe partial class Module1
    {
        [DllImport("kernel32")] internal static extern uint GetLastError();
        [DllImport("kernel32")] internal static extern void SetLastError(uint dwErrCode);
        [DllImport("kernel32")] internal static extern int CloseHandle(void* hObject);
        [DllImport("kernel32")] internal static extern void* CreateFileA(sbyte* lpFileName, uint dwDesiredAccess, uint dwShareMode, void* lpSecurityAttributes, uint dwCreationDisposition, uint dwFlagsAndAttributes, void* hTemplateFile);
        /// <summary>
        /// The size comes back split in two. The return value is the low 32 bits, and the high 32
        /// bits go through lpFileSizeHigh when that pointer is not null. A return of 0xFFFFFFFF can
        /// be a failure or a real low word, and only GetLastError tells them apart.
        /// </summary>
        [DllImport("kernel32")] internal static extern uint GetFileSize(void* hFile, uint* lpFileSizeHigh);
        [DllImport("kernel32")] internal static extern int DeleteFileA(sbyte* lpFileName);
        [DllImport("kernel32")] internal static extern uint GetTempFileNameA(sbyte* lpPathName, sbyte* lpPrefixString, uint uUnique, sbyte* lpTempFileName);
        [DllImport("kernel32")] internal static extern int FreeLibrary(HINSTANCE__* hLibModule);
        [DllImport("kernel32")] internal static extern void DeleteCriticalSection(_RTL_CRITICAL_SECTION* lpCriticalSection);
        [DllImport("kernel32")] internal static extern int CompareStringA(uint Locale, uint dwCmpFlags, sbyte* lpString1, int cchCount1, sbyte* lpString2, int cchCount2);
        [DllImport("kernel32")] internal static extern uint FormatMessageA(uint dwFlags, void* lpSource, uint dwMessageId, uint dwLanguageId, sbyte* lpBuffer, uint nSize, sbyte** Arguments);
        /// <summary>
        /// With cchWideChar 0 the call writes nothing and returns the number of wide characters
        /// needed, and a cbMultiByte of -1 counts the terminating null. So one call can size the
        /// buffer and a second fill it.
        /// </summary>
        [DllImport("kernel32")] internal static extern int MultiByteToWideChar(uint CodePage, uint dwFlags, sbyte* lpMultiByteStr, int cbMultiByte, char* lpWideCharStr, int cchWideChar);
        [DllImport("kernel32")] internal static extern int WideCharToMultiByte(uint CodePage, uint dwFlags, char* lpWideCharStr, int cchWideChar, sbyte* lpMultiByteStr, int cbMultiByte, sbyte* lpDefaultChar, int* lpUsedDefaultChar);
        [DllImport("user32")] internal static extern int MessageBoxA(HWND__* hWnd, sbyte* lpText, sbyte* lpCaption, uint uType);
        [DllImport("user32")] internal static extern int SendMessageA(HWND__* hWnd, uint Msg, uint wParam, int lParam);
        [DllImport("user32")] internal static extern int GetClassNameA(HWND__* hWnd, sbyte* lpClassName, int nMaxCount);
        [DllImport("user32")] internal static extern int KillTimer(HWND__* hWnd, uint uIDEvent);
        [DllImport("advapi32")] internal static extern int CryptSetProviderA(sbyte* pszProvName, uint dwProvType);
        [DllImport("crypt32")] internal static extern int CryptMsgUpdate(void* hCryptMsg, byte* pbData, uint cbData, int fFinal);
    }
}
