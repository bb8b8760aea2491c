/* Stand-in for Windows' path handling in native code (preloaded with LD_PRELOAD).
 * The programs build paths with backslashes (Application.StartupPath & "\menu image\IL1.png").
 * MONO_IOMAP maps them for managed file access, but System.Drawing hands the path to libgdiplus,
 * which opens it with fopen. This maps backslashes to slashes there too. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static FILE *open_mapped(const char *name, const char *path, const char *mode)
{
    FILE *(*real)(const char *, const char *) = (FILE *(*)(const char *, const char *))dlsym(RTLD_NEXT, name);
    if (path == NULL || strchr(path, '\\') == NULL)
        return real(path, mode);
    char *mapped = strdup(path);
    for (char *c = mapped; *c; c++)
        if (*c == '\\')
            *c = '/';
    FILE *f = real(mapped, mode);
    free(mapped);
    return f;
}

FILE *fopen(const char *path, const char *mode) { return open_mapped("fopen", path, mode); }
FILE *fopen64(const char *path, const char *mode) { return open_mapped("fopen64", path, mode); }
