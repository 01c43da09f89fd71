/* Stand-in for the KERNEL32.DLL INI-file calls (GetPrivateProfileString, WritePrivateProfileString)
   on Linux, reached through a Mono dllmap. INI files are UTF-8; a returned length counts UTF-16 units. */
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <ctype.h>

static char *trim(char *s) {
    char *e;
    while (*s == ' ' || *s == '\t') s++;
    e = s + strlen(s);
    while (e > s && (e[-1] == '\r' || e[-1] == '\n' || e[-1] == ' ' || e[-1] == '\t')) *--e = 0;
    return s;
}

static void unix_path(const char *in, char *out, size_t n) {
    size_t i;
    for (i = 0; i + 1 < n && in[i]; i++) out[i] = in[i] == '\\' ? '/' : in[i];
    out[i] = 0;
}

/* UTF-16 units in the first len bytes of a UTF-8 string */
static int units(const char *s, int len) {
    int n = 0, i;
    for (i = 0; i < len; i++) {
        unsigned char c = (unsigned char)s[i];
        if ((c & 0xC0) != 0x80) n += (c >= 0xF0) ? 2 : 1;
    }
    return n;
}

static int copy_out(const char *val, char *buf, int size) {
    int len = (int)strlen(val);
    if (size <= 0) return 0;
    if (len > size - 1) {
        len = size - 1;
        while (len > 0 && ((unsigned char)val[len] & 0xC0) == 0x80) len--; /* never cut a sequence */
    }
    memcpy(buf, val, len);
    buf[len] = 0;
    return units(buf, len);
}

int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf, int size, const char *file) {
    char path[4096], line[4096], *p;
    int insec = 0;
    FILE *f;
    unix_path(file, path, sizeof path);
    f = fopen(path, "r");
    if (f) {
        while (fgets(line, sizeof line, f)) {
            p = trim(line);
            if (*p == '[') {
                char *e = strchr(p, ']');
                if (e) *e = 0;
                insec = strcasecmp(trim(p + 1), app) == 0;
            } else if (insec && (p = strchr(line, '='))) {
                *p = 0;
                if (strcasecmp(trim(line), key) == 0) {
                    int r = copy_out(trim(p + 1), buf, size);
                    fclose(f);
                    return r;
                }
            }
        }
        fclose(f);
    }
    return copy_out(def ? def : "", buf, size);
}

int WritePrivateProfileStringA(const char *app, const char *key, const char *val, const char *file) {
    char path[4096], line[4096], *out, *p;
    size_t cap = 65536, n = 0;
    int insec = 0, done = 0, seen = 0;
    FILE *f;
    unix_path(file, path, sizeof path);
    out = malloc(cap);
    out[0] = 0;
#define PUT(s) do { size_t l_ = strlen(s); while (n + l_ + 1 > cap) out = realloc(out, cap *= 2); memcpy(out + n, s, l_ + 1); n += l_; } while (0)
    f = fopen(path, "r");
    if (f) {
        while (fgets(line, sizeof line, f)) {
            char copy[4096];
            strcpy(copy, line);
            p = trim(copy);
            if (*p == '[') {
                char *e = strchr(p, ']');
                if (insec && !done && key && val) { PUT(key); PUT("="); PUT(val); PUT("\n"); done = 1; }
                if (e) *e = 0;
                insec = strcasecmp(trim(p + 1), app) == 0;
                if (insec) seen = 1;
                if (insec && !key) continue;
            } else if (insec) {
                char *eq = strchr(copy, '=');
                if (!key) continue;
                if (eq) {
                    *eq = 0;
                    if (strcasecmp(trim(copy), key) == 0) {
                        if (val && !done) { PUT(key); PUT("="); PUT(val); PUT("\n"); }
                        done = 1;
                        continue;
                    }
                }
            }
            PUT(line);
            if (n && out[n - 1] != '\n') PUT("\n");
        }
        fclose(f);
    }
    if (key && val && !done) {
        if (!seen) { PUT("["); PUT(app); PUT("]\n"); }
        PUT(key); PUT("="); PUT(val); PUT("\n");
    }
    f = fopen(path, "w");
    if (!f) { free(out); return 0; }
    fputs(out, f);
    fclose(f);
    free(out);
    return 1;
}

int GetPrivateProfileString(const char *a, const char *k, const char *d, char *b, int s, const char *f) { return GetPrivateProfileStringA(a, k, d, b, s, f); }
int WritePrivateProfileString(const char *a, const char *k, const char *v, const char *f) { return WritePrivateProfileStringA(a, k, v, f); }
