/* Stand-in for Windows' kernel32.dll: only the two profile calls that Form1 and Form2 declare
 * (GetPrivateProfileStringA, WritePrivateProfileStringA). Each turns the file name's '\' into
 * '/' and hands the call to Debian's minIni, whose ini_gets and ini_puts take the same
 * arguments, return the same counts and match names without regard to case. */
#include <minIni.h>
#include <stdlib.h>
#include <string.h>

static char *unix_path(const char *name)
{
    char *path = strdup(name);
    for (char *c = path; *c; c++)
        if (*c == '\\')
            *c = '/';
    return path;
}

int GetPrivateProfileStringA(const char *section, const char *key, const char *fallback,
                             char *buffer, int size, const char *name)
{
    char *path = unix_path(name);
    int count = ini_gets(section, key, fallback, buffer, size, path);
    free(path);
    return count;
}

int WritePrivateProfileStringA(const char *section, const char *key, const char *value,
                               const char *name)
{
    char *path = unix_path(name);
    int done = ini_puts(section, key, value, path);
    free(path);
    return done;
}
