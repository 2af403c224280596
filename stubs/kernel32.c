/* Stand-in for the Windows Kernel32 INI calls GetPrivateProfileString / WritePrivateProfileString on Linux:
   built as libKernel32.so beside the exe, Mono's `Declare Auto` finds these names and passes UTF-8 char*. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <ctype.h>

typedef struct { int kind; const char *a, *b, *v, *w; } Line; /* kind 1: [a,b) section; 2: [a,b)=[v,w) */

static char *fix_path(const char *p) {   /* the program builds paths with '\' */
    char *s = strdup(p), *c;
    for (c = s; *c; c++) if (*c == '\\') *c = '/';
    return s;
}

static char *read_all(const char *file) {
    char *path = fix_path(file), *b;
    FILE *f = fopen(path, "rb");
    long n;
    free(path);
    if (!f) return NULL;
    fseek(f, 0, SEEK_END); n = ftell(f); fseek(f, 0, SEEK_SET);
    b = malloc(n + 1);
    n = (long)fread(b, 1, n, f); b[n] = 0;
    fclose(f);
    return b;
}

static void trim(const char **s, const char **e) {
    while (*s < *e && isspace((unsigned char)**s)) (*s)++;
    while (*e > *s && isspace((unsigned char)(*e)[-1])) (*e)--;
}

static int same(const char *s, const char *e, const char *name) {   /* trimmed, case-insensitive */
    const char *n = name, *ne = name + strlen(name);
    trim(&n, &ne);
    return e - s == ne - n && strncasecmp(s, n, e - s) == 0;
}

/* Parses the line starting at p into L; returns the start of the next line. */
static const char *next_line(const char *p, Line *L) {
    const char *nl = strchr(p, '\n'), *end = nl ? nl : p + strlen(p), *s = p, *t = end, *c;
    trim(&s, &t);
    L->kind = 0;
    if (s < t && *s == '[') {
        c = memchr(s, ']', t - s);
        L->a = s + 1; L->b = c ? c : t; trim(&L->a, &L->b); L->kind = 1;
    } else if (s < t && *s != ';' && *s != '#' && (c = memchr(s, '=', t - s))) {
        L->a = s; L->b = c; trim(&L->a, &L->b);
        L->v = c + 1; L->w = t; trim(&L->v, &L->w); L->kind = 2;
    }
    return nl ? nl + 1 : end;
}

int GetPrivateProfileString(const char *app, const char *key, const char *def,
                            char *out, int size, const char *file) {
    const char *val = def ? def : "", *vend = val + strlen(val), *p;
    char *buf = (app && key) ? read_all(file) : NULL;
    int in = 0, n;
    Line L;
    for (p = buf; p && *p; ) {
        p = next_line(p, &L);
        if (L.kind == 1) in = same(L.a, L.b, app);
        else if (L.kind == 2 && in && same(L.a, L.b, key)) { val = L.v; vend = L.w; break; }
    }
    if (size <= 0) { free(buf); return 0; }
    n = (int)(vend - val);
    if (n > size - 1) {                        /* cut, but not inside a UTF-8 character */
        n = size - 1;
        while (n > 0 && (val[n] & 0xC0) == 0x80) n--;
    }
    memcpy(out, val, n); out[n] = 0;
    free(buf);
    return n;
}

int WritePrivateProfileString(const char *app, const char *key, const char *str, const char *file) {
    char *buf, *path;
    const char *p, *q, *nl;
    int in = 0, seen = 0, done;
    FILE *f;
    Line L;
    if (!app || !key) return 0;
    buf = read_all(file);
    nl = (buf && strstr(buf, "\r\n")) ? "\r\n" : "\n";
    path = fix_path(file);
    f = fopen(path, "wb");
    free(path);
    if (!f) { free(buf); return 0; }
    done = (str == NULL);                      /* NULL value: the key is removed */
    for (p = buf ? buf : ""; *p; p = q) {
        q = next_line(p, &L);
        if (L.kind == 1) {                     /* leaving the section without the key: add it here */
            if (in && !done) { fprintf(f, "%s=%s%s", key, str, nl); done = 1; }
            in = same(L.a, L.b, app); seen |= in;
        } else if (L.kind == 2 && in && same(L.a, L.b, key)) {
            if (!done) fprintf(f, "%s=%s%s", key, str, nl);
            done = 1;
            continue;
        }
        fwrite(p, 1, q - p, f);
    }
    if (!done) {
        if (p > buf && buf && p[-1] != '\n') fputs(nl, f);
        if (!seen) fprintf(f, "%s[%s]%s", (buf && *buf) ? nl : "", app, nl);
        fprintf(f, "%s=%s%s", key, str, nl);
    }
    fclose(f);
    free(buf);
    return 1;
}
