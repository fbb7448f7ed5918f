/* Stand-in for what Windows gives the suite under Mono (not Windows code):
 * - kernel32 functions the programs declare (Mono loads libkernel32.so from LD_LIBRARY_PATH):
 *   GetDiskFreeSpaceExA gives the real free bytes of the folder's file system (statvfs),
 *   Wow64Disable/EnableWow64FsRedirection answer success (no redirection here);
 * - loaded with LD_PRELOAD, fopen/fopen64 that read "\" as "/", so that libgdiplus
 *   (Image.FromFile, Bitmap.FromFile) opens the backslash paths the programs build. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <sys/statvfs.h>

static char *slashes(const char *path)
{
    char *copy = strdup(path), *p;
    for (p = copy; *p; p++)
        if (*p == '\\') *p = '/';
    return copy;
}

int GetDiskFreeSpaceExA(const char *dir, long long *avail, long long *total, long long *freeb)
{
    struct statvfs st;
    char *path = slashes(dir ? dir : ".");
    int ok = statvfs(path, &st) == 0;
    free(path);
    if (!ok) return 0;
    if (avail) *avail = (long long)st.f_bavail * st.f_frsize;
    if (total) *total = (long long)st.f_blocks * st.f_frsize;
    if (freeb) *freeb = (long long)st.f_bfree * st.f_frsize;
    return 1;
}

int Wow64DisableWow64FsRedirection(long long *old) { return 1; }
int Wow64EnableWow64FsRedirection(long long *old) { return 1; }

static FILE *open_with(const char *name, const char *path, const char *mode)
{
    FILE *(*real)(const char *, const char *) = (FILE *(*)(const char *, const char *))dlsym(RTLD_NEXT, name);
    if (!path || !strchr(path, '\\')) return real(path, mode);
    char *fixed = slashes(path);
    FILE *f = real(fixed, mode);
    free(fixed);
    return f;
}

FILE *fopen(const char *path, const char *mode) { return open_with("fopen", path, mode); }
FILE *fopen64(const char *path, const char *mode) { return open_with("fopen64", path, mode); }
