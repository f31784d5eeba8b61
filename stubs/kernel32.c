/* Stand-in for the Windows kernel32.dll functions the parts call (also found as Kernel32.dll and
 * through coredll): loading a library of the application folder, INI files
 * (GetPrivateProfileString*, WritePrivateProfileStringW), named shared memory (file mappings,
 * mapped below 4 GB as the callers keep addresses in 32 bits), the performance counter, the
 * module file name, disk free space and drive types of this machine. There is no console to
 * allocate and no device to control. */
#define _GNU_SOURCE
#include "fzcommon.h"
#include <dlfcn.h>
#include <fcntl.h>
#include <stdint.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/mman.h>
#include <sys/stat.h>
#include <sys/statvfs.h>
#include <time.h>
#include <unistd.h>

/* A library as Mono finds it: lib<name>.so in the application folder, else the name itself. */
API void *LoadLibrary(const char *fileName)
{
    char *base = xstrdup(fileName);
    size_t n = strlen(base);
    if (n > 4 && strcasecmp(base + n - 4, ".dll") == 0) base[n - 4] = 0;
    char *path = xprintf("%slib%s.so", app_dir(), base);
    void *h = dlopen(path, RTLD_LAZY);
    if (!h) h = dlopen(fileName, RTLD_LAZY);
    free(path);
    free(base);
    return h;
}

API void *GetProcAddress(void *module, const char *procName) { return module ? dlsym(module, procName) : NULL; }
API int FreeLibrary(void *module) { return module && dlclose(module) == 0; }
API int AllocConsole(void) { return 0; }

/* ---- INI files ---- */

/* Copies a double-NUL-terminated list of names into buf (UTF-8 or UTF-16) and answers the
 * units written, the final terminator left out, as Windows does. */
static int name_list(const ini_t *ini, const char *sec, void *buf, int size, int wide)
{
    int o = 0, count = sec ? ini_count(ini, sec) : ini_section_count(ini);
    if (size < 2) return 0;
    for (int i = 0; i < count; i++) {
        const char *name = sec ? ini_key_at(ini, sec, i, NULL) : ini_section_at(ini, i);
        wchar16 *w = u8_to_u16(name);
        int len = wide ? (int)u16len(w) : (int)strlen(name);
        if (o + len + 2 > size) { free(w); break; }
        if (wide) memcpy((wchar16 *)buf + o, w, (len + 1) * 2);
        else memcpy((char *)buf + o, name, len + 1);
        o += len + 1;
        free(w);
    }
    if (wide) ((wchar16 *)buf)[o] = 0; else ((char *)buf)[o] = 0;
    return o;
}

static int profile_string(const char *app, const char *key, const char *def, void *buf, int size, const char *file, int wide)
{
    char *path = native_path(file);
    ini_t *ini = ini_load(path, 0);
    int r;
    if (!app || !key) r = name_list(ini, app, buf, size, wide);
    else {
        const char *v = ini_get(ini, app, key);
        if (!v) v = def ? def : "";
        if (wide) { put_u16(buf, size, v); r = (int)u16len(buf); }
        else { put_u8(buf, size, v); r = (int)strlen(buf); }
    }
    ini_free(ini);
    free(path);
    return r;
}

API int GetPrivateProfileStringW(const wchar16 *app, const wchar16 *key, const wchar16 *def, wchar16 *buf, int size, const wchar16 *file)
{
    char *a = app ? u16_to_u8(app) : NULL, *k = key ? u16_to_u8(key) : NULL, *d = u16_to_u8(def), *f = u16_to_u8(file);
    int r = profile_string(a, k, d, buf, size, f, 1);
    free(a); free(k); free(d); free(f);
    return r;
}

API int GetPrivateProfileStringA(const char *app, const char *key, const char *def, char *buf, int size, const char *file)
{
    return profile_string(app, key, def, buf, size, file, 0);
}

API int GetPrivateProfileSectionNamesA(char *buf, int size, const char *file)
{
    return profile_string(NULL, NULL, NULL, buf, size, file, 0);
}

/* A NULL key removes the section; a NULL value removes the key. */
API int WritePrivateProfileStringW(const wchar16 *app, const wchar16 *key, const wchar16 *value, const wchar16 *file)
{
    if (!app || !file) return 0;
    char *a = u16_to_u8(app), *k = key ? u16_to_u8(key) : NULL, *v = value ? u16_to_u8(value) : NULL, *f = u16_to_u8(file);
    char *path = native_path(f);
    ini_t *ini = ini_load(path, 0);
    if (!k) ini_del(ini, a, NULL, 1);
    else if (!v) ini_del(ini, a, k, 0);
    else ini_set(ini, a, k, v);
    int ok = ini_save(ini, path, 0) == 0;
    ini_free(ini);
    free(path); free(a); free(k); free(v); free(f);
    return ok;
}

/* ---- handles: file mappings and files, numbered from 0x100 ---- */

typedef struct { int fd; size_t size; } handle;
static handle handles[64];

static uint32_t new_handle(int fd, size_t size)
{
    for (int i = 0; i < 64; i++)
        if (!handles[i].fd) { handles[i].fd = fd + 1; handles[i].size = size; return 0x100 + i; }
    close(fd);
    return 0;
}

static handle *get_handle(uintptr_t h) { return h >= 0x100 && h < 0x140 && handles[h - 0x100].fd ? &handles[h - 0x100] : NULL; }

static char *shm_name(const char *name) { char *n = xprintf("/%s", name ? name : "anon"); for (char *c = n + 1; *c; c++) if (*c == '/' || *c == '\\') *c = '_'; return n; }

API intptr_t CreateFileMappingA(intptr_t hFile, void *attributes, uint32_t protect, uint32_t sizeHigh, uint32_t sizeLow, const char *name)
{
    (void)hFile; (void)attributes; (void)protect;
    char *n = shm_name(name);
    int fd = shm_open(n, O_CREAT | O_RDWR, 0600);
    free(n);
    size_t size = ((size_t)sizeHigh << 32) | sizeLow;
    if (fd < 0) return 0;
    struct stat st;
    if (fstat(fd, &st) == 0 && (size_t)st.st_size < size && ftruncate(fd, size) != 0) { close(fd); return 0; }
    return new_handle(fd, size);
}

API uint32_t OpenFileMappingA(uint32_t access, int inherit, const char *name)
{
    (void)access; (void)inherit;
    char *n = shm_name(name);
    int fd = shm_open(n, O_RDWR, 0600);
    free(n);
    struct stat st;
    return fd < 0 ? 0 : new_handle(fd, fstat(fd, &st) == 0 ? (size_t)st.st_size : 0);
}

API uint32_t MapViewOfFile(intptr_t mapping, uint32_t access, uint32_t offsetHigh, uint32_t offsetLow, uint32_t bytes)
{
    (void)access;
    handle *h = get_handle(mapping);
    if (!h) return 0;
    size_t size = bytes ? bytes : h->size;
    int flags = MAP_SHARED;
#ifdef MAP_32BIT
    flags |= MAP_32BIT;
#endif
    void *p = mmap(NULL, size, PROT_READ | PROT_WRITE, flags, h->fd - 1, ((off_t)offsetHigh << 32) | offsetLow);
    return p == MAP_FAILED || (uintptr_t)p > UINT32_MAX ? 0 : (uint32_t)(uintptr_t)p;
}

/* The callers pass the address of their variable, not the view: no view is found there. */
API uint32_t UnmapViewOfFile(const void *baseAddress) { (void)baseAddress; return 0; }

API uint32_t CloseHandle(uintptr_t h)
{
    handle *e = get_handle(h);
    if (!e) return 0;
    close(e->fd - 1);
    e->fd = 0;
    return 1;
}

API void *CreateFile(const char *fileName, int access, int share, void *security, int disposition, int flags, void *templ)
{
    (void)access; (void)share; (void)security; (void)disposition; (void)flags; (void)templ;
    char *p = native_path(fileName);
    int fd = open(p, O_RDONLY);
    free(p);
    uint32_t h = fd < 0 ? 0 : new_handle(fd, 0);
    return h ? (void *)(uintptr_t)h : (void *)(intptr_t)-1;
}

API int DeviceIoControl(void *device, int code, void *in, int inSize, void *out, int outSize, int *returned, void *overlapped)
{
    (void)device; (void)code; (void)in; (void)inSize; (void)out; (void)outSize; (void)overlapped;
    *returned = 0;
    return 0;
}

/* ---- time, module, disks ---- */

API short QueryPerformanceCounter(int64_t *count)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    *count = (int64_t)ts.tv_sec * 1000000000 + ts.tv_nsec;
    return 1;
}

API short QueryPerformanceFrequency(int64_t *frequency) { *frequency = 1000000000; return 1; }

/* Module 0 is the running program: the .exe Mono runs, else Mono itself. */
API int GetModuleFileName(intptr_t module, wchar16 *fileName, int size)
{
    (void)module;
    char path[4096] = "";
    size_t n;
    char *cmd = read_file("/proc/self/cmdline", &n);
    for (size_t i = 0; cmd && i < n; i += strlen(cmd + i) + 1) {
        size_t len = strlen(cmd + i);
        if (len > 4 && strcasecmp(cmd + i + len - 4, ".exe") == 0 && realpath(cmd + i, path)) break;
    }
    free(cmd);
    if (!*path) { ssize_t len = readlink("/proc/self/exe", path, sizeof path - 1); path[len > 0 ? len : 0] = 0; }
    put_u16(fileName, size > 0 ? (size_t)size : 1, path);
    return (int)u16len(fileName);
}

API int GetDiskFreeSpaceEx(const wchar16 *directory, int64_t *available, int64_t *total, int64_t *free_)
{
    char *d = u16_to_u8(directory), *p = native_path(d);
    struct statvfs st;
    int ok = statvfs(p, &st) == 0;
    if (ok) {
        *available = (int64_t)st.f_bavail * st.f_frsize;
        *total = (int64_t)st.f_blocks * st.f_frsize;
        *free_ = (int64_t)st.f_bfree * st.f_frsize;
    }
    free(d);
    free(p);
    return ok;
}

/* 3 (fixed) for a folder of this machine, 1 (no such root) for anything else. */
API int64_t GetDriveTypeA(const char *drive)
{
    char *p = native_path(drive);
    int r = is_dir(p) ? 3 : 1;
    free(p);
    return r;
}
