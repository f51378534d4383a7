/* Stands in, for Mono on Linux, for the two kernel32.dll INI functions that
 * src/Singletons/SystemHelpers.vb declares: GetPrivateProfileString and
 * WritePrivateProfileString. Files are plain UTF-8 text with "[section]" and
 * "key=value" lines; names compare case-insensitively, an empty section or key
 * name is a real name ("[]", "=value"), as on Windows.
 * Build: gcc -shared -fPIC -O2 -o libkernel32.so stubs/kernel32/kernel32.c
 * Map:   libkernel32.so next to the exe, and in the exe's .config (src/app.config):
 *        <dllmap dll="i:kernel32.dll" target="libkernel32.so" os="!windows"/>
 * ABI as Mono 6.8 calls a VB "Declare Unicode": the exact names above (VB sets
 * ExactSpelling, so no "W" suffix is probed); the String arguments are passed
 * ByRef As VBByRefStr, which Mono marshals as NUL-terminated UTF-8 whatever the
 * CharSet; only the StringBuilder buffer is UTF-16. */
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <wctype.h>

static int sp(char c) { return c == ' ' || c == '\t' || c == '\r'; }
static void trim(const char *b, size_t *s, size_t *e) {
    while (*s < *e && sp(b[*s])) (*s)++;
    while (*e > *s && sp(b[*e - 1])) (*e)--;
}
static uint32_t cp(const char *s, size_t n, size_t *i) {   /* next UTF-8 code point */
    uint32_t c = (unsigned char)s[(*i)++];
    int more = c >= 0xF0 ? 3 : c >= 0xE0 ? 2 : c >= 0xC0 ? 1 : 0;
    if (more) c &= 0x3F >> more;
    while (more-- && *i < n && (s[*i] & 0xC0) == 0x80) c = c << 6 | (s[(*i)++] & 0x3F);
    return c;
}
static uint32_t fold(uint32_t c) {
    if ((c >= 'A' && c <= 'Z') || (c >= 0xC0 && c <= 0xDE && c != 0xD7)) return c + 32;
    return c < 0x80 ? c : (uint32_t)towlower(c);
}
static int same(const char *a, size_t an, const char *b, size_t bn) {
    size_t i = 0, j = 0;
    while (i < an && j < bn) if (fold(cp(a, an, &i)) != fold(cp(b, bn, &j))) return 0;
    return i == an && j == bn;
}

/* After the call Mono copies each VBByRefStr argument back, reading as many bytes
 * of its UTF-8 copy as the string had UTF-16 chars: non-ASCII text is cut mid-
 * sequence and the call throws. So, once done, rewrite each copy as ASCII of that
 * same length ('?' per non-ASCII char); only VB locals never read again get it. */
static void ascii_back(char *s) {
    size_t n = s ? strlen(s) : 0, i = 0, o = 0;
    while (i < n) {
        uint32_t c = cp(s, n, &i);
        s[o++] = c < 0x80 ? (char)c : '?';
        if (c >= 0x10000) s[o++] = '?';                     /* a surrogate pair: 2 chars */
    }
    if (o < n) s[o] = 0;
}

static char *load(const char *path, size_t *n) {           /* whole file, NULL if missing */
    FILE *f = fopen(path, "rb");
    char *b = NULL;
    *n = 0;
    if (!f) return NULL;
    if (fseek(f, 0, SEEK_END) == 0) {
        long len = ftell(f);
        rewind(f);
        if ((b = malloc(len > 0 ? len : 1))) *n = fread(b, 1, len > 0 ? len : 0, f);
    }
    fclose(f);
    return b;
}

/* Look for key in the first section named sec. *ins: where a new key line goes
 * (-1: no such section). Found: returns 1, [*rs,*re) is the line from the end of
 * the key name up to the line end, and [*vs,*ve) the trimmed value. */
static int find(const char *f, size_t n, const char *sec, const char *key, long *ins,
                size_t *rs, size_t *re, size_t *vs, size_t *ve) {
    size_t b = n >= 3 && !memcmp(f, "\xEF\xBB\xBF", 3) ? 3 : 0;   /* skip a BOM */
    int in = 0;
    *ins = -1;
    while (b < n) {
        size_t e = b, s, t;
        while (e < n && f[e] != '\n') e++;
        size_t next = e < n ? e + 1 : e;
        s = b; t = e; trim(f, &s, &t);
        if (s < t && f[s] == '[') {
            if (in) return 0;                               /* left our section */
            size_t ns = s + 1, ne = ns;
            while (ne < t && f[ne] != ']') ne++;
            trim(f, &ns, &ne);
            if ((in = same(f + ns, ne - ns, sec, strlen(sec)))) *ins = next;
        } else if (in && s < t) {
            size_t eq = s, ks = s, ke;
            *ins = next;                                    /* after the last non-blank line */
            while (eq < t && f[eq] != '=') eq++;
            ke = eq; trim(f, &ks, &ke);
            if (eq < t && same(f + ks, ke - ks, key, strlen(key))) {
                *rs = ke; *re = e > b && f[e - 1] == '\r' ? e - 1 : e;
                *vs = eq + 1; *ve = t; trim(f, vs, ve);
                return 1;
            }
        }
        b = next;
    }
    return 0;
}

int32_t GetPrivateProfileString(char *section, char *key, char *def, uint16_t *buf,
                                int32_t size, char *fileName) {
    size_t n = 0, vs = 0, ve = 0, rs, re, i = 0, o = 0;
    long ins;
    char *f = fileName ? load(fileName, &n) : NULL;
    const char *src = def ? def : "";                       /* NULL default -> "" */
    ve = strlen(src);
    while (ve > 0 && src[ve - 1] == ' ') ve--;              /* Windows trims the default */
    if (f && section && key && find(f, n, section, key, &ins, &rs, &re, &vs, &ve)) {
        src = f;                                            /* drop matching outer quotes */
        if (ve - vs >= 2 && (f[vs] == '"' || f[vs] == '\'') && f[ve - 1] == f[vs]) { vs++; ve--; }
    }
    for (i = vs; buf && size > 0 && i < ve;) {              /* UTF-8 -> UTF-16, at most size-1 */
        uint32_t c = cp(src, ve, &i);
        if (o + (c >= 0x10000) + 1 > (size_t)size - 1) break;
        if (c >= 0x10000) { c -= 0x10000; buf[o++] = 0xD800 + (c >> 10); c = 0xDC00 + (c & 0x3FF); }
        buf[o++] = (uint16_t)c;
    }
    if (buf && size > 0) buf[o] = 0;
    free(f);
    ascii_back(section); ascii_back(key); ascii_back(def); ascii_back(fileName);
    return (int32_t)o;
}

int64_t WritePrivateProfileString(char *section, char *key, char *value, char *fileName) {
    size_t n, rs = 0, re = 0, vs, ve, at, rest;
    long ins = -1;
    int found = 0, ok = 0;
    char *f = NULL;
    FILE *fp;
    if (!section || !key || !fileName) goto out;
    f = load(fileName, &n);
    if (f) found = find(f, n, section, key, &ins, &rs, &re, &vs, &ve);
    if (found) { at = rs; rest = re; }                      /* replace the key's value */
    else if (ins >= 0) at = rest = ins;                     /* append to its section */
    else at = rest = n;                                     /* new section at the end */
    if (!(fp = fopen(fileName, "wb"))) goto out;
    ok = fwrite(f ? f : "", 1, at, fp) == at;
    if (!found && at > 0 && f[at - 1] != '\n') fputc('\n', fp);
    if (!found && ins < 0) fprintf(fp, "[%s]\n", section);
    if (found) fprintf(fp, "=%s", value ? value : "");      /* the line keeps its name and end */
    else fprintf(fp, "%s=%s\n", key, value ? value : "");
    if (n > rest && fwrite(f + rest, 1, n - rest, fp) != n - rest) ok = 0;
    if (ferror(fp) | fclose(fp)) ok = 0;
out:
    free(f);
    ascii_back(section); ascii_back(key); ascii_back(value); ascii_back(fileName);
    return ok;
}
