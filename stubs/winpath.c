/* Stand-in for Windows' path handling in native code (preloaded with LD_PRELOAD).
 * The programs build paths with backslashes (Application.StartupPath & "\menu image\IL1.png").
 * MONO_IOMAP maps them for managed file access, but System.Drawing hands the path to libgdiplus,
 * which opens it with fopen, and a program started by such a path (Process.Start(StartupPath &
 * "\menu.exe")) would get the wrong folder as its StartupPath. This maps backslashes to slashes in
 * the paths opened with fopen and in the arguments of a started program that name an existing file. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <unistd.h>

static char *mapped(const char *path)
{
    char *m = strdup(path);
    for (char *c = m; *c; c++)
        if (*c == '\\')
            *c = '/';
    return m;
}

static FILE *open_mapped(const char *name, const char *path, const char *mode)
{
    FILE *(*real)(const char *, const char *) = (FILE *(*)(const char *, const char *))dlsym(RTLD_NEXT, name);
    if (path == NULL || strchr(path, '\\') == NULL)
        return real(path, mode);
    char *m = mapped(path);
    FILE *f = real(m, mode);
    free(m);
    return f;
}

FILE *fopen(const char *path, const char *mode) { return open_mapped("fopen", path, mode); }
FILE *fopen64(const char *path, const char *mode) { return open_mapped("fopen64", path, mode); }

int execve(const char *file, char *const argv[], char *const envp[])
{
    int (*real)(const char *, char *const[], char *const[]) = (int (*)(const char *, char *const[], char *const[]))dlsym(RTLD_NEXT, "execve");
    int n = 0;
    while (argv[n])
        n++;
    char **args = calloc(n + 1, sizeof(char *));
    for (int i = 0; i < n; i++) {
        args[i] = argv[i];
        if (strchr(argv[i], '\\')) {
            char *m = mapped(argv[i]);
            if (access(m, F_OK) == 0)
                args[i] = m;
            else
                free(m);
        }
    }
    return real(file, args, envp);
}
