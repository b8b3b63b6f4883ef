/* Stand-in for kernel32's GetPrivateProfileStringW / WritePrivateProfileStringW on a plain UTF-8 INI file. */
/* Mono passes the VB Declare's strings (VBByRefStr) as UTF-8 buffers and copies each back reading as many bytes
   as the string had characters; settle() keeps that copy-back valid for non-ASCII input. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* UTF-16 length of the first n bytes of UTF-8 s */
static int units(const char *s, int n)
{
    int u = 0;
    for (int i = 0; i < n; i++)
        if ((s[i] & 0xC0) != 0x80) u += ((unsigned char)s[i] >= 0xF0) ? 2 : 1;
    return u;
}

/* each non-ASCII character becomes '?' per UTF-16 unit: as many bytes as characters */
static void settle(char *s)
{
    char *w = s;
    for (; *s; s++)
        if ((*s & 0x80) == 0) *w++ = *s;
        else if ((*s & 0xC0) != 0x80) { *w++ = '?'; if ((unsigned char)*s >= 0xF0) *w++ = '?'; }
    *w = 0;
}

static char *trim(char *s)
{
    while (*s == ' ' || *s == '\t') s++;
    char *e = s + strlen(s);
    while (e > s && strchr(" \t\r\n", e[-1])) *--e = 0;
    return s;
}

/* Reads the file (backslashes -> '/') as trimmed lines; returns the count. */
static int load(const char *file, char ***out, char *path)
{
    snprintf(path, 4096, "%s", file);
    for (char *c = path; *c; c++) if (*c == '\\') *c = '/';
    char **l = NULL, line[4096];
    int n = 0;
    FILE *f = fopen(path, "r");
    while (f && fgets(line, sizeof line, f)) {
        l = realloc(l, sizeof *l * (n + 1));
        l[n++] = strdup(trim(line));
    }
    if (f) fclose(f);
    *out = l;
    return n;
}

static int is_section(const char *l, const char *sec)
{
    size_t k = strlen(sec);
    return l[0] == '[' && strncasecmp(l + 1, sec, k) == 0 && l[k + 1] == ']';
}

/* value part of line l if it holds key, else NULL */
static char *value_of(char *l, const char *key)
{
    char *eq = strchr(l, '=');
    if (!eq || l[0] == '[') return NULL;
    char k[4096];
    snprintf(k, sizeof k, "%.*s", (int)(eq - l), l);
    return strcasecmp(trim(k), key) == 0 ? trim(eq + 1) : NULL;
}

static void freeall(char **l, int n)
{
    for (int i = 0; i < n; i++) free(l[i]);
    free(l);
}

int GetPrivateProfileStringW(char *app, char *key, char *def, char *ret, int size, char *file)
{
    char **l, path[4096], *v = NULL;
    int n = load(file, &l, path), in = 0;
    for (int i = 0; i < n && !v; i++) {
        if (l[i][0] == '[') in = is_section(l[i], app);
        else if (in) v = value_of(l[i], key);
    }
    if (!v) v = def;
    int b = strlen(v);
    if (b > size - 1) b = size - 1;
    while (b > 0 && (v[b] & 0xC0) == 0x80) b--;
    memcpy(ret, v, b);
    ret[b] = 0;
    freeall(l, n);
    settle(app); settle(key); settle(def); settle(file);
    return units(ret, b);
}

int WritePrivateProfileStringW(char *app, char *key, char *val, char *file)
{
    char **l, path[4096];
    int n = load(file, &l, path), in = 0, at = -1, end = -1;
    for (int i = 0; i < n && at < 0; i++) {
        if (l[i][0] == '[') in = is_section(l[i], app);
        else if (in && value_of(l[i], key)) at = i;
        if (in && l[i][0]) end = i;
    }
    FILE *f = fopen(path, "w");
    if (f) {
        for (int i = 0; i < n; i++) {
            if (i == at) fprintf(f, "%s=%s\n", key, val);
            else fprintf(f, "%s\n", l[i]);
            if (i == end && at < 0) fprintf(f, "%s=%s\n", key, val);
        }
        if (end < 0) fprintf(f, "[%s]\n%s=%s\n", app, key, val);
        fclose(f);
    }
    freeall(l, n);
    settle(app); settle(key); settle(val); settle(file);
    return f != NULL;
}
