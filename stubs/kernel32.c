/* Stand-in for the two INI functions of Windows' kernel32.dll that cuFileIO declares.
   Built into libkernel32.so beside the program, where Mono's DllImport of "kernel32" finds it.
   Strings are the caller's ANSI (here UTF-8) bytes; "\" is taken as a path separator. */
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

static FILE *open_ini(const char *name, const char *mode)
{
    char path[4096], *p;
    snprintf(path, sizeof path, "%s", name);
    for (p = path; *p; p++)
        if (*p == '\\') *p = '/';
    return fopen(path, mode);
}

static char *trim(char *s)
{
    char *e;
    while (isspace((unsigned char)*s)) s++;
    e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

/* Returns 1 when the trimmed line t is a section header; *in tells whether it is section app. */
static int section(char *t, const char *app, int *in)
{
    char *e;
    if (*t != '[') return 0;
    if ((e = strchr(t, ']'))) *e = 0;
    *in = strcasecmp(trim(t + 1), app) == 0;
    return 1;
}

/* Returns the value when the trimmed line t is an entry for key, else NULL. */
static char *entry(char *t, const char *key)
{
    char *eq = strchr(t, '=');
    if (!eq) return NULL;
    *eq = 0;
    return strcasecmp(trim(t), key) == 0 ? trim(eq + 1) : NULL;
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def,
                             char *ret, int size, const char *file)
{
    char line[4096], *t, *v;
    const char *val = def ? def : "";
    int in = 0, n;
    FILE *f = open_ini(file, "r");
    while (f && fgets(line, sizeof line, f)) {
        t = trim(line);
        if (!section(t, app, &in) && in && (v = entry(t, key))) {
            val = v;
            break;
        }
    }
    n = size > 0 ? (int)strlen(val) : 0;
    if (n > size - 1) n = size - 1;
    if (size > 0) {
        memmove(ret, val, n);
        ret[n] = 0;
    }
    if (f) fclose(f);
    return n;
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *str, const char *file)
{
    char *buf = NULL, *line, *next, copy[4096], *t;
    long len = 0;
    int in = 0, seen = 0, done = 0;
    FILE *f = open_ini(file, "rb");
    if (f) {
        fseek(f, 0, SEEK_END);
        len = ftell(f);
        rewind(f);
        buf = malloc(len + 1);
        len = (long)fread(buf, 1, len, f);
        buf[len] = 0;
        fclose(f);
    }
    if (!(f = open_ini(file, "wb"))) {
        free(buf);
        return 0;
    }
    for (line = buf; line; line = next) {
        if ((next = strchr(line, '\n'))) *next++ = 0;
        else if (!*line) break;
        snprintf(copy, sizeof copy, "%s", line);
        t = trim(copy);
        if (*t == '[' && in && !done) {
            fprintf(f, "%s=%s\n", key, str);
            done = 1;
        }
        if (section(t, app, &in)) seen |= in;
        else if (in && !done && entry(t, key)) {
            fprintf(f, "%s=%s\n", key, str);
            done = 1;
            continue;
        }
        fprintf(f, "%s\n", line);
    }
    if (!done) {
        if (!seen) fprintf(f, "[%s]\n", app);
        fprintf(f, "%s=%s\n", key, str);
    }
    fclose(f);
    free(buf);
    return 1;
}
