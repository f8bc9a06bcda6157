/*
 * Stand-in for the Windows API functions that QUADEMEX declares and Mono does not serve on Linux
 * (user32: GetWindowLongA, SetWindowPos, SetWindowsHookExA, UnhookWindowsHookEx; kernel32:
 * GetCurrentThreadId, GetVersionExA). QUADEMEX.exe.config maps the Declare statements here with
 * Mono's <dllmap>; on Windows the map is ignored and the real DLLs are used.
 * X11 has no Windows hooks: a hook is only counted and never calls back. The thread id and the
 * OS version are the real ones.
 */
#define _GNU_SOURCE
#include <string.h>
#include <stdlib.h>
#include <unistd.h>
#include <sys/syscall.h>
#include <sys/utsname.h>

static int hooks;

int GetWindowLongA(void *hwnd, int index) { (void)hwnd; (void)index; return 0; }

int SetWindowPos(void *hwnd, void *after, int x, int y, int cx, int cy, int flags)
{
    (void)hwnd; (void)after; (void)x; (void)y; (void)cx; (void)cy; (void)flags;
    return 1;
}

int SetWindowsHookExA(int id, void *proc, void *module, int thread)
{
    (void)id; (void)proc; (void)module; (void)thread;
    return ++hooks;
}

int UnhookWindowsHookEx(int hook) { return hook > 0 && hook <= hooks; }

int GetCurrentThreadId(void) { return (int)syscall(SYS_gettid); }

typedef struct {
    int size, major, minor, build, platform;
    char csd[128];
} OSVERSIONINFOA;

short GetVersionExA(OSVERSIONINFOA *info)
{
    struct utsname u;
    char *p;
    if (info == NULL || info->size < (int)sizeof(OSVERSIONINFOA) || uname(&u) != 0) return 0;
    info->major = (int)strtol(u.release, &p, 10);
    info->minor = *p == '.' ? (int)strtol(p + 1, &p, 10) : 0;
    info->build = *p == '.' ? (int)strtol(p + 1, &p, 10) : 0;
    info->platform = 2;
    memset(info->csd, 0, sizeof info->csd);
    return 1;
}
