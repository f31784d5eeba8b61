/* Helpers shared by the native stand-ins in stubs/ (see fzcommon.h). Not a stand-in itself. */
#define _GNU_SOURCE
#include "fzcommon.h"
#include <ctype.h>
#include <dirent.h>
#include <dlfcn.h>
#include <errno.h>
#include <ftw.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/mman.h>
#include <sys/stat.h>
#include <unistd.h>

char *xstrdup(const char *s) { return strdup(s ? s : ""); }

char *xprintf(const char *fmt, ...)
{
    va_list ap;
    char *r = NULL;
    va_start(ap, fmt);
    if (vasprintf(&r, fmt, ap) < 0) r = xstrdup("");
    va_end(ap);
    return r;
}

int streqi(const char *a, const char *b) { return strcasecmp(a ? a : "", b ? b : "") == 0; }

size_t u16len(const wchar16 *s)
{
    size_t n = 0;
    if (s) while (s[n]) n++;
    return n;
}

char *u16_to_u8(const wchar16 *s)
{
    size_t n = u16len(s), o = 0;
    char *r = malloc(n * 3 + 1);
    for (size_t i = 0; i < n; i++) {
        uint32_t c = s[i];
        if (c >= 0xD800 && c < 0xDC00 && i + 1 < n && s[i + 1] >= 0xDC00 && s[i + 1] < 0xE000)
            c = 0x10000 + ((c - 0xD800) << 10) + (s[++i] - 0xDC00);
        if (c < 0x80) r[o++] = (char)c;
        else if (c < 0x800) { r[o++] = 0xC0 | (c >> 6); r[o++] = 0x80 | (c & 0x3F); }
        else if (c < 0x10000) { r[o++] = 0xE0 | (c >> 12); r[o++] = 0x80 | ((c >> 6) & 0x3F); r[o++] = 0x80 | (c & 0x3F); }
        else { r[o++] = 0xF0 | (c >> 18); r[o++] = 0x80 | ((c >> 12) & 0x3F); r[o++] = 0x80 | ((c >> 6) & 0x3F); r[o++] = 0x80 | (c & 0x3F); }
    }
    r[o] = 0;
    return r;
}

/* Decodes one UTF-8 sequence at *p (a stray byte stands for itself). */
static uint32_t u8_next(const unsigned char **p)
{
    const unsigned char *s = *p;
    uint32_t c = *s++;
    int more = c >= 0xF0 ? 3 : c >= 0xE0 ? 2 : c >= 0xC0 ? 1 : 0;
    if (more) c &= 0x3F >> more;
    while (more-- && (*s & 0xC0) == 0x80) c = (c << 6) | (*s++ & 0x3F);
    *p = s;
    return c;
}

wchar16 *u8_to_u16(const char *s)
{
    const unsigned char *p = (const unsigned char *)(s ? s : "");
    wchar16 *r = malloc((strlen((const char *)p) + 1) * sizeof(wchar16)), *o = r;
    while (*p) {
        uint32_t c = u8_next(&p);
        if (c >= 0x10000) { c -= 0x10000; *o++ = 0xD800 + (c >> 10); *o++ = 0xDC00 + (c & 0x3FF); }
        else *o++ = (wchar16)c;
    }
    *o = 0;
    return r;
}

void put_u16(wchar16 *dst, size_t cap, const char *s)
{
    if (!dst || !cap) return;
    wchar16 *w = u8_to_u16(s);
    size_t n = u16len(w);
    if (n > cap - 1) n = cap - 1;
    memcpy(dst, w, n * sizeof(wchar16));
    dst[n] = 0;
    free(w);
}

void put_u8(char *dst, size_t cap, const char *s)
{
    if (!dst || !cap) return;
    snprintf(dst, cap, "%s", s ? s : "");
}

void *low_alloc(size_t n)
{
    size_t total = n + 16;
    int flags = MAP_PRIVATE | MAP_ANONYMOUS;
#ifdef MAP_32BIT
    flags |= MAP_32BIT;
#endif
    char *p = mmap(NULL, total, PROT_READ | PROT_WRITE, flags, -1, 0);
    if (p == MAP_FAILED) return NULL;
    *(size_t *)p = total;
    return p + 16;
}

void low_free(void *q)
{
    if (!q) return;
    char *p = (char *)q - 16;
    munmap(p, *(size_t *)p);
}

const char *app_dir(void)
{
    static char dir[4096];
    if (!dir[0]) {
        Dl_info info;
        char real[4096];
        if (dladdr((void *)app_dir, &info) && info.dli_fname && realpath(info.dli_fname, real)) {
            char *slash = strrchr(real, '/');
            if (slash) slash[1] = 0;
            snprintf(dir, sizeof dir, "%s", real);
        } else {
            snprintf(dir, sizeof dir, "./");
        }
    }
    return dir;
}

int is_dir(const char *path)
{
    struct stat st;
    return path && stat(path, &st) == 0 && S_ISDIR(st.st_mode);
}

int is_file(const char *path)
{
    struct stat st;
    return path && stat(path, &st) == 0 && S_ISREG(st.st_mode);
}

char *native_path(const char *p)
{
    char *s = xstrdup(p);
    for (char *c = s; *c; c++) if (*c == '\\') *c = '/';
    if (!*s || access(s, F_OK) == 0) return s;
    size_t cap = strlen(s) + 2;
    char *res = calloc(cap, 1), *save = NULL;
    if (s[0] == '/') strcpy(res, "/");
    int missing = 0;
    for (char *part = strtok_r(s, "/", &save); part; part = strtok_r(NULL, "/", &save)) {
        size_t len = strlen(res);
        if (len && res[len - 1] != '/') strcat(res, "/");
        len = strlen(res);
        strcat(res, part);
        if (missing || access(res, F_OK) == 0) continue;
        res[len] = 0;
        DIR *d = opendir(len ? res : ".");
        struct dirent *e;
        const char *found = NULL;
        while (d && (e = readdir(d)))
            if (strcasecmp(e->d_name, part) == 0) { found = e->d_name; break; }
        strcat(res, found ? found : part);
        if (!found) missing = 1;
        if (d) closedir(d);
    }
    size_t n = strlen(p);
    if (n && (p[n - 1] == '/' || p[n - 1] == '\\') && res[strlen(res) - 1] != '/') strcat(res, "/");
    free(s);
    return res;
}

int mkdirs(const char *dir)
{
    char *d = xstrdup(dir);
    for (char *c = d + 1; *c; c++)
        if (*c == '/') { *c = 0; mkdir(d, 0777); *c = '/'; }
    int ok = mkdir(d, 0777) == 0 || errno == EEXIST;
    free(d);
    return ok ? 0 : -1;
}

char *read_file(const char *path, size_t *len)
{
    FILE *f = fopen(path, "rb");
    if (!f) return NULL;
    size_t cap = 65536, n = 0, got;
    char *buf = malloc(cap + 2);
    while ((got = fread(buf + n, 1, cap - n, f)) > 0) {
        n += got;
        if (n == cap) buf = realloc(buf, (cap *= 2) + 2);
    }
    fclose(f);
    buf[n] = buf[n + 1] = 0;
    if (len) *len = n;
    return buf;
}

char *read_text(const char *path)
{
    size_t n;
    char *raw = read_file(path, &n);
    if (!raw) return NULL;
    if (n >= 2 && (unsigned char)raw[0] == 0xFF && (unsigned char)raw[1] == 0xFE) {
        wchar16 *w = malloc(n + 2);
        memcpy(w, raw + 2, n - 2);
        w[(n - 2) / 2] = 0;
        char *r = u16_to_u8(w);
        free(w);
        free(raw);
        return r;
    }
    if (n >= 3 && memcmp(raw, "\xEF\xBB\xBF", 3) == 0) memmove(raw, raw + 3, n - 2);
    return raw;
}

int copy_file(const char *src, const char *dst)
{
    size_t n;
    char *data = read_file(src, &n);
    if (!data || is_dir(src)) { free(data); return -1; }
    FILE *f = fopen(dst, "wb");
    int ok = f && fwrite(data, 1, n, f) == n;
    if (f && fclose(f) != 0) ok = 0;
    free(data);
    return ok ? 0 : -1;
}

static int remove_one(const char *path, const struct stat *st, int flag, struct FTW *ftw)
{
    (void)st; (void)flag; (void)ftw;
    return remove(path);
}

int remove_tree(const char *path)
{
    if (is_dir(path)) return nftw(path, remove_one, 16, FTW_DEPTH | FTW_PHYS) == 0 ? 0 : -1;
    return remove(path) == 0 ? 0 : -1;
}

/* ---- INI files ---- */

typedef struct { char *name; int n, cap; char **k, **v; } isec;
struct ini { int n, cap; isec *s; long stamp; };

/* Every ini made or changed takes the next stamp. */
static long stamps;

ini_t *ini_new(void)
{
    ini_t *ini = calloc(1, sizeof(ini_t));
    ini->stamp = ++stamps;
    return ini;
}

static isec *find_sec(const ini_t *ini, const char *sec)
{
    for (int i = 0; ini && i < ini->n; i++)
        if (streqi(ini->s[i].name, sec)) return &ini->s[i];
    return NULL;
}

static isec *add_sec(ini_t *ini, const char *sec)
{
    isec *s = find_sec(ini, sec);
    if (s) return s;
    if (ini->n == ini->cap) ini->s = realloc(ini->s, (ini->cap = ini->cap * 2 + 8) * sizeof(isec));
    s = &ini->s[ini->n++];
    ini->stamp = ++stamps;
    memset(s, 0, sizeof *s);
    s->name = xstrdup(sec);
    return s;
}

static char *trim(char *s)
{
    while (isspace((unsigned char)*s)) s++;
    char *e = s + strlen(s);
    while (e > s && isspace((unsigned char)e[-1])) *--e = 0;
    return s;
}

static char *unescape(const char *v)
{
    char *r = xstrdup(v), *o = r;
    for (const char *p = v; *p; p++) {
        unsigned int c;
        if (*p == '%' && sscanf(p + 1, "%2x", &c) == 1 && isxdigit((unsigned char)p[1]) && isxdigit((unsigned char)p[2])) { *o++ = (char)c; p += 2; }
        else *o++ = *p;
    }
    *o = 0;
    return r;
}

ini_t *ini_parse(const char *text, int escape)
{
    ini_t *ini = ini_new();
    char *copy = xstrdup(text), *save = NULL, *sec = xstrdup("");
    for (char *line = strtok_r(copy, "\r\n", &save); line; line = strtok_r(NULL, "\r\n", &save)) {
        char *l = trim(line);
        if (!*l || *l == ';' || *l == '#') continue;
        if (*l == '[' && strchr(l, ']')) {
            *strchr(l, ']') = 0;
            free(sec);
            sec = xstrdup(trim(l + 1));
            add_sec(ini, sec);
            continue;
        }
        char *eq = strchr(l, '=');
        if (!eq) continue;
        *eq = 0;
        char *v = escape ? unescape(trim(eq + 1)) : xstrdup(trim(eq + 1));
        ini_set(ini, sec, trim(l), v);
        free(v);
    }
    free(sec);
    free(copy);
    return ini;
}

ini_t *ini_load(const char *path, int escape)
{
    char *text = read_text(path);
    ini_t *ini = ini_parse(text ? text : "", escape);
    free(text);
    return ini;
}

int ini_save(const ini_t *ini, const char *path, int escape)
{
    char *dir = xstrdup(path), *slash = strrchr(dir, '/');
    if (slash && slash != dir) { *slash = 0; mkdirs(dir); }
    free(dir);
    FILE *f = fopen(path, "wb");
    if (!f) return -1;
    for (int i = 0; i < ini->n; i++) {
        const isec *s = &ini->s[i];
        if (*s->name || i) fprintf(f, "[%s]\n", s->name);
        for (int j = 0; j < s->n; j++) {
            fprintf(f, "%s=", s->k[j]);
            for (const char *c = s->v[j]; *c; c++) {
                if (escape && (*c == '%' || *c == '\r' || *c == '\n')) fprintf(f, "%%%02X", *c);
                else fputc(*c, f);
            }
            fputc('\n', f);
        }
    }
    return fclose(f) == 0 ? 0 : -1;
}

static void free_sec(isec *s)
{
    for (int j = 0; j < s->n; j++) { free(s->k[j]); free(s->v[j]); }
    free(s->k);
    free(s->v);
    free(s->name);
}

void ini_free(ini_t *ini)
{
    if (!ini) return;
    for (int i = 0; i < ini->n; i++) free_sec(&ini->s[i]);
    free(ini->s);
    free(ini);
}

static int find_key(const isec *s, const char *key)
{
    for (int j = 0; s && j < s->n; j++)
        if (streqi(s->k[j], key)) return j;
    return -1;
}

const char *ini_get(const ini_t *ini, const char *sec, const char *key)
{
    isec *s = find_sec(ini, sec);
    int j = find_key(s, key);
    return j < 0 ? NULL : s->v[j];
}

void ini_set(ini_t *ini, const char *sec, const char *key, const char *val)
{
    isec *s = add_sec(ini, sec);
    int j = find_key(s, key);
    ini->stamp = ++stamps;
    if (j >= 0) { free(s->v[j]); s->v[j] = xstrdup(val); return; }
    if (s->n == s->cap) {
        s->cap = s->cap * 2 + 8;
        s->k = realloc(s->k, s->cap * sizeof(char *));
        s->v = realloc(s->v, s->cap * sizeof(char *));
    }
    s->k[s->n] = xstrdup(key);
    s->v[s->n++] = xstrdup(val);
}

int ini_del(ini_t *ini, const char *sec, const char *key, int header)
{
    isec *s = find_sec(ini, sec);
    if (!s) return 0;
    ini->stamp = ++stamps;
    if (key) {
        int j = find_key(s, key);
        if (j < 0) return 0;
        free(s->k[j]);
        free(s->v[j]);
        memmove(&s->k[j], &s->k[j + 1], (s->n - j - 1) * sizeof(char *));
        memmove(&s->v[j], &s->v[j + 1], (s->n - j - 1) * sizeof(char *));
        s->n--;
        return 1;
    }
    if (!header) {
        for (int j = 0; j < s->n; j++) { free(s->k[j]); free(s->v[j]); }
        s->n = 0;
        return 1;
    }
    int i = (int)(s - ini->s);
    free_sec(s);
    memmove(&ini->s[i], &ini->s[i + 1], (ini->n - i - 1) * sizeof(isec));
    ini->n--;
    return 1;
}

long ini_stamp(const ini_t *ini) { return ini ? ini->stamp : 0; }

int ini_has_section(const ini_t *ini, const char *sec) { return find_sec(ini, sec) != NULL; }

int ini_count(const ini_t *ini, const char *sec)
{
    isec *s = find_sec(ini, sec);
    return s ? s->n : 0;
}

const char *ini_key_at(const ini_t *ini, const char *sec, int i, const char **val)
{
    isec *s = find_sec(ini, sec);
    if (!s || i < 0 || i >= s->n) return NULL;
    if (val) *val = s->v[i];
    return s->k[i];
}

int ini_section_count(const ini_t *ini) { return ini ? ini->n : 0; }

const char *ini_section_at(const ini_t *ini, int i) { return ini && i >= 0 && i < ini->n ? ini->s[i].name : NULL; }

/* A section belongs to prefix when it is the prefix itself or continues it with '.', or when
 * the prefix is empty or ends in '/'. */
static const char *prefix_rest(const char *name, const char *prefix)
{
    size_t n = strlen(prefix);
    if (strncasecmp(name, prefix, n) != 0) return NULL;
    if (!n || prefix[n - 1] == '/' || !name[n] || name[n] == '.') return name + n;
    return NULL;
}

void ini_copy_sections(ini_t *dst, const ini_t *src, const char *from, const char *to)
{
    for (int i = 0; src && i < src->n; i++) {
        const char *rest = prefix_rest(src->s[i].name, from);
        if (!rest) continue;
        char *name = xprintf("%s%s", to, rest);
        add_sec(dst, name);
        for (int j = 0; j < src->s[i].n; j++) ini_set(dst, name, src->s[i].k[j], src->s[i].v[j]);
        free(name);
    }
}

void ini_del_sections(ini_t *ini, const char *prefix)
{
    for (int i = ini->n - 1; i >= 0; i--)
        if (prefix_rest(ini->s[i].name, prefix)) ini_del(ini, ini->s[i].name, NULL, 1);
}

/* ---- the X display ---- */

void *x_sym(const char *lib, const char *name)
{
    void *h = dlopen(lib, RTLD_LAZY | RTLD_GLOBAL);
    return h ? dlsym(h, name) : NULL;
}

void *x_display(void)
{
    static void *dpy;
    static int tried;
    if (!tried) {
        tried = 1;
        void *(*open)(const char *) = (void *(*)(const char *))x_sym("libX11.so.6", "XOpenDisplay");
        if (open && getenv("DISPLAY")) dpy = open(NULL);
    }
    return dpy;
}

void screen_size(int *w, int *h)
{
    void *dpy = x_display();
    int (*def)(void *) = (int (*)(void *))x_sym("libX11.so.6", "XDefaultScreen");
    int (*dw)(void *, int) = (int (*)(void *, int))x_sym("libX11.so.6", "XDisplayWidth");
    int (*dh)(void *, int) = (int (*)(void *, int))x_sym("libX11.so.6", "XDisplayHeight");
    if (dpy && def && dw && dh) { *w = dw(dpy, def(dpy)); *h = dh(dpy, def(dpy)); }
    else { *w = 1024; *h = 768; }
}
