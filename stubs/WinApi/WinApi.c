/* Stand-in for the Windows DLLs the suite calls through Declare / DllImport (advapi32, kernel32,
   wininet, user32, winspool.drv), which do not exist off Windows. Built by WinApi.csproj with gcc
   into libWinApi.so; each program's app.config maps the Windows names here with Mono <dllmap>
   entries. Strings arrive as ANSI (UTF-8) char buffers, as Mono marshals them. */
#include <ctype.h>
#include <dlfcn.h>
#include <pwd.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

/* Copies s into buf of *size chars; on success *size is set to the length, plus the terminating
   null when with_null (GetUserNameA counts it, GetComputerNameA does not). */
static int copy_name(const char *s, char *buf, int32_t *size, int with_null)
{
    int32_t n = (int32_t)strlen(s);
    if (buf == NULL || *size < n + 1) {
        *size = n + 1;
        return 0;
    }
    memcpy(buf, s, n + 1);
    *size = n + (with_null ? 1 : 0);
    return 1;
}

/* advapi32: the name of the user running the program. */
int32_t GetUserNameA(char *buf, int32_t *size)
{
    struct passwd *pw = getpwuid(geteuid());
    const char *name = pw ? pw->pw_name : getenv("USER");
    return copy_name(name ? name : "", buf, size, 1);
}

/* kernel32: the host name, cut at the first dot and upper-cased as a NetBIOS name is. */
int32_t GetComputerNameA(char *buf, int32_t *size)
{
    char host[256] = "";
    gethostname(host, sizeof host - 1);
    host[strcspn(host, ".")] = '\0';
    for (char *p = host; *p; p++)
        *p = (char)toupper((unsigned char)*p);
    return copy_name(host, buf, size, 0);
}

/* wininet: this machine is taken as connected through its LAN (flag 2). */
int64_t InternetGetConnectedState(int64_t *flags, int64_t reserved)
{
    (void)reserved;
    if (flags)
        *flags = 2;
    return 1;
}

/* user32: there are no Windows windows to find, so no handle is found. */
intptr_t FindWindowA(const char *class_name, const char *window_name)
{
    (void)class_name;
    (void)window_name;
    return 0;
}

intptr_t FindWindow(const char *class_name, const char *window_name)
{
    return FindWindowA(class_name, window_name);
}

int32_t SetForegroundWindow(intptr_t hwnd)
{
    return hwnd != 0;
}

/* user32: frees the icon handle that Bitmap.GetHicon gave. Under Mono that handle is a libgdiplus
   image, so the image is disposed. */
int32_t DestroyIcon(intptr_t icon)
{
    void *gdiplus = dlopen("libgdiplus.so.0", RTLD_LAZY | RTLD_NOLOAD);
    int32_t (*dispose)(void *) = gdiplus ? (int32_t (*)(void *))dlsym(gdiplus, "GdipDisposeImage") : NULL;
    int32_t done = icon != 0 && dispose != NULL && dispose((void *)icon) == 0;
    if (gdiplus)
        dlclose(gdiplus);
    return done;
}

void keybd_event(uint8_t vk, uint8_t scan, uint32_t flags, uintptr_t extra)
{
    (void)vk;
    (void)scan;
    (void)flags;
    (void)extra;
}

/* winspool.drv: the default printer is recorded here and can be read back with
   GetDefaultPrinter. */
static char default_printer[256];

int32_t SetDefaultPrinter(const char *name)
{
    strncpy(default_printer, name ? name : "", sizeof default_printer - 1);
    return 1;
}

int32_t GetDefaultPrinter(char *buf, int32_t *size)
{
    return copy_name(default_printer, buf, size, 1);
}
