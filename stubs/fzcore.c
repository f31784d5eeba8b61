/* Stand-in for the controller's FZ-VBSupport.dll (with fzscene.c, fzfiles.c, fzsecurity.c):
 * the data root and paths, system, global, dialog and profile data, text data, system, memory,
 * camera and time information, I/O channels, the image display, help, screen capture, option
 * events and program start. The controller itself (measurement engine, cameras, I/O devices,
 * renderer) is not rebuilt: what is set is kept and read back, nothing is drawn or sent. */
#define _GNU_SOURCE
#include "fzcore.h"
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <pthread.h>
#include <signal.h>
#include <spawn.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/file.h>
#include <sys/sysinfo.h>
#include <sys/utsname.h>
#include <sys/wait.h>
#include <time.h>
#include <unistd.h>

extern char **environ;

static pthread_mutex_t lock = PTHREAD_RECURSIVE_MUTEX_INITIALIZER_NP;
static int depth;
static void root_setting(void);
static void live_attach(void);
static void live_detach(void);

/* The outermost lock also takes the controller's live state (see live_attach). */
int fz_lock(void)
{
    pthread_mutex_lock(&lock);
    if (depth++ == 0) live_attach();
    return 0;
}

void fz_unlock(int *unused)
{
    (void)unused;
    if (depth == 1) live_detach();
    depth--;
    pthread_mutex_unlock(&lock);
}

/* ---- the live state: one controller for every process on the data root ----
 * Between calls the state lives in RAMDisk/.controller/ of the data root. Each entry point
 * holds the file lock there; when another process has changed the state since (the generation
 * number in the lock file), it is read again; what the call changed is written back. Every
 * process holds the power file while it runs: the first one drops what a former run left, so
 * the state starts from the saved settings. */

typedef struct { const char *file; char kind; void *p; long stamp; } share;
static share shares[16];
static int share_count, lock_fd = -1, power_fd = -1;
static long gen_seen = -1;
static ini_t *state_seen;

void live_share(const char *file, char kind, void *p) { shares[share_count++] = (share){ file, kind, p, 0 }; }

static char *live_file(const char *name) { return xprintf("%sRAMDisk/.controller/%s", data_root(), name); }

static ini_t *state_now(void)
{
    ini_t *st = ini_new();
    for (share *s = shares; s < shares + share_count; s++) {
        if (s->kind == 'n') continue;
        char *v = s->kind == 'i' ? xprintf("%d", *(int *)s->p) : s->kind == 'l' ? xprintf("%ld", *(long *)s->p)
                                 : xstrdup(*(char **)s->p);
        ini_set(st, "State", s->file, v);
        free(v);
    }
    return st;
}

static void live_load(void)
{
    char *f = live_file("State.ini");
    ini_t *st = ini_load(f, 1);
    free(f);
    for (share *s = shares; s < shares + share_count; s++) {
        const char *v = ini_get(st, "State", s->file);
        if (s->kind == 'i') *(int *)s->p = v ? atoi(v) : 0;
        else if (s->kind == 'l') *(long *)s->p = v ? atol(v) : 0;
        else if (s->kind == 's') { free(*(char **)s->p); *(char **)s->p = v && *v ? xstrdup(v) : NULL; }
        else {
            char *lf = live_file(s->file);
            ini_free(*(ini_t **)s->p);
            *(ini_t **)s->p = is_file(lf) ? ini_load(lf, 1) : NULL;
            s->stamp = ini_stamp(*(ini_t **)s->p);
            free(lf);
        }
    }
    ini_free(st);
    ini_free(state_seen);
    state_seen = state_now();
}

static void live_close(void)
{
    if (lock_fd >= 0) close(lock_fd);
    if (power_fd >= 0) close(power_fd);
    lock_fd = power_fd = -1;
    gen_seen = -1;
}

static void live_attach(void)
{
    root_setting();
    int powered = 0;
    if (lock_fd < 0) {
        char *dir = live_file(""), *lf = live_file("lock"), *pf = live_file("power");
        mkdirs(dir);
        lock_fd = open(lf, O_RDWR | O_CREAT | O_CLOEXEC, 0666);
        power_fd = open(pf, O_RDWR | O_CREAT | O_CLOEXEC, 0666);
        free(dir); free(lf); free(pf);
        if (lock_fd < 0) return;
        flock(lock_fd, LOCK_EX);
        if (flock(power_fd, LOCK_EX | LOCK_NB) == 0) {
            /* power on */
            powered = 1;
            for (share *s = shares; s < shares + share_count; s++)
                if (s->kind == 'n') { char *f = live_file(s->file); remove(f); free(f); }
            char *f = live_file("State.ini");
            remove(f);
            free(f);
        }
        flock(power_fd, LOCK_SH);
    } else flock(lock_fd, LOCK_EX);
    long gen = 0;
    if (pread(lock_fd, &gen, sizeof gen, 0) != sizeof gen) gen = 0;
    if (gen != gen_seen) live_load();
    gen_seen = gen;
    if (powered) model();
}

static void live_detach(void)
{
    if (lock_fd < 0) return;
    int changed = 0;
    for (share *s = shares; s < shares + share_count; s++) {
        if (s->kind != 'n') continue;
        ini_t *now = *(ini_t **)s->p;
        if (ini_stamp(now) == s->stamp) continue;
        char *f = live_file(s->file);
        if (now) ini_save(now, f, 1); else remove(f);
        free(f);
        changed = 1;
        s->stamp = ini_stamp(now);
    }
    ini_t *st = state_now();
    int same = 1;
    for (int i = 0; same && i < ini_count(st, "State"); i++) {
        const char *v, *k = ini_key_at(st, "State", i, &v), *was = ini_get(state_seen, "State", k);
        same = was && strcmp(v, was) == 0;
    }
    if (!same) {
        char *f = live_file("State.ini");
        ini_save(st, f, 1);
        free(f);
        changed = 1;
    }
    ini_free(state_seen);
    state_seen = st;
    if (changed) {
        gen_seen++;
        if (pwrite(lock_fd, &gen_seen, sizeof gen_seen, 0) != sizeof gen_seen) gen_seen = -1;
    }
    flock(lock_fd, LOCK_UN);
}

/* ---- data root and paths ---- */

static char root[4096], last_setting[4096];
static int have_root;
static ini_t *sys;
static ini_t *dialogs;
static long clock_offset;
static void __attribute__((constructor)) share_core(void)
{
    live_share("SystemData.ini", 'n', &sys);
    live_share("DialogData.ini", 'n', &dialogs);
    live_share("clockOffset", 'l', &clock_offset);
}

/* Read as an entry point begins, so the root stays the same until it returns. */
static void root_setting(void)
{
    const char *env = getenv("FZ_DATA_ROOT");
    if (!env) env = "";
    if (have_root && strcmp(env, last_setting) == 0) return;
    char want[4096];
    if (*env) {
        char *p = native_path(env);
        snprintf(want, sizeof want - 1, "%s", p);
        free(p);
    } else {
        snprintf(want, sizeof want - 8, "%s", app_dir());
        want[strlen(want) - 1] = 0;
        char *slash = strrchr(want, '/');
        if (slash) slash[1] = 0; else strcpy(want, "./");
        strcat(want, "data");
    }
    if (want[strlen(want) - 1] != '/') strcat(want, "/");
    snprintf(last_setting, sizeof last_setting, "%s", env);
    have_root = 1;
    if (strcmp(want, root) != 0) {
        live_close();
        ini_free(sys);
        sys = NULL;
        model_reset();
        security_reset();
        image_log_reset();
        snprintf(root, sizeof root, "%s", want);
    }
    mkdirs(root);
    /* The controller's RAM disk folder, where its file dialogs save and load first. */
    char ram[sizeof root + 16];
    snprintf(ram, sizeof ram, "%sRAMDisk/", root);
    mkdirs(ram);
}

const char *data_root(void) { GUARD; return root; }

char *root_file(const char *name) { return xprintf("%s%s", data_root(), name); }

char *data_file(const char *name, const char *def)
{
    if (!name || !*name) return root_file(def);
    /* The folder pickers' short forms "<RAMDisk>\..." and "<USBDisk>\..." name those folders of
     * the data root. */
    if (!strncmp(name, "<RAMDisk>", 9) || !strncmp(name, "<USBDisk>", 9)) {
        char *full = xprintf("%.7s%s", name + 1, name + 9), *r = data_file(full, def);
        free(full);
        return r;
    }
    char *p = native_path(name);
    if (p[0] == '/') return p;
    char *r = root_file(p);
    free(p);
    return r;
}

/* One folder per path kind, made on first use: 0 is the data root, 10 the application folder. */
char *fz_path(int kind)
{
    if (kind == 10) return xstrdup(app_dir());
    if (kind == 0) return xstrdup(data_root());
    char *name = xprintf("path%d/", kind), *p = root_file(name);
    mkdirs(p);
    free(name);
    return p;
}

API int GetFzPath(int kind, wchar16 *pathName)
{
    GUARD;
    char *p = fz_path(kind);
    put_u16(pathName, 1024, p);
    free(p);
    return 0;
}

API int GetAbsolutePath(const char *src, wchar16 *dest, int maxLength)
{
    GUARD;
    char *p = data_file(src, "");
    put_u16(dest, maxLength > 0 ? (size_t)maxLength : 1, p);
    free(p);
    return 0;
}

/* Exported for the other stand-ins (FZ-SharedData, FZ-VBSupport2). */
API char *fzc_path(int kind) { GUARD; return fz_path(kind); }
API const char *fzc_language(void) { return "eng"; }

int give_u16(const char *s, void **commData)
{
    if (commData) *commData = s ? u8_to_u16(s) : NULL;
    return s ? FZ_OK : FZ_NOTFOUND;
}

static int release(void *commData) { free(commData); return 0; }

/* ---- system data: a file in the controller's storage, saved by the save calls; until one is
 * saved, the defaults shipped beside the stand-in (stubs/SystemData.ini) ---- */

ini_t *sysdata(void)
{
    data_root();
    if (!sys) {
        char *f = root_file(SAVED "SystemData.ini");
        if (!is_file(f)) { free(f); f = xprintf("%sSystemData.ini", app_dir()); }
        sys = ini_load(f, 1);
        free(f);
    }
    return sys;
}

/* ErrorLog/output = 1 has the controller write out its error log, into the folder D:\ErrorLog that
 * the error log program lists. Like every path here that doesn't start at "/", it lies in the data
 * root ("D:/ErrorLog"), where Mono (MONO_IOMAP) finds it too when the data root is the working
 * folder. The stand-in meets no controller errors, so the log holds only its header. */
static int write_error_log(void)
{
    time_t now = time(NULL);
    char name[64], stamp[32];
    strftime(name, sizeof name, "D:\\ErrorLog\\%Y%m%d%H%M%S.Log", localtime(&now));
    strftime(stamp, sizeof stamp, "%Y/%m/%d %H:%M:%S", localtime(&now));
    char *dir = data_file("D:\\ErrorLog", ""), *path = data_file(name, "");
    mkdirs(dir);
    FILE *f = fopen(path, "w");
    free(dir);
    free(path);
    if (!f) return FZ_ERROR;
    fprintf(f, "%s Error log\r\n", stamp);
    fclose(f);
    return FZ_OK;
}

API int SetSystemData2(const char *ident0, const char *ident1, const char *data)
{
    GUARD;
    if (ident0 && ident1 && data && strcmp(ident0, "ErrorLog") == 0 && strcmp(ident1, "output") == 0 && atoi(data) == 1)
        return write_error_log();
    ini_set(sysdata(), ident0 ? ident0 : "", ident1 ? ident1 : "", data);
    return FZ_OK;
}

API int AddSystemData2(const char *ident0, const char *ident1, const char *data)
{
    GUARD;
    if (!ini_get(sysdata(), ident0, ident1)) ini_set(sysdata(), ident0 ? ident0 : "", ident1 ? ident1 : "", data);
    return FZ_OK;
}

API int GetSystemData(const char *ident0, const char *ident1, wchar16 *data)
{
    GUARD;
    const char *v = ini_get(sysdata(), ident0, ident1);
    put_u16(data, 1024, v);
    return v ? FZ_OK : FZ_NOTFOUND;
}

API int _GetSystemData2_0(const char *ident0, const char *ident1, void **commData)
{
    GUARD;
    return give_u16(ini_get(sysdata(), ident0, ident1), commData);
}

API int _GetSystemData2_1(void *commData) { return release(commData); }

API int SaveSystemData(const char *fileName)
{
    GUARD;
    char *f = data_file(fileName, SAVED "SystemData.ini");
    int r = ini_save(sysdata(), f, 1);
    free(f);
    return r;
}

API int LoadSystemData(const char *fileName)
{
    GUARD;
    char *f = data_file(fileName, SAVED "SystemData.ini");
    int found = is_file(f);
    if (found) { ini_free(sysdata()); sys = ini_load(f, 1); }
    free(f);
    return found ? FZ_OK : FZ_NOTFOUND;
}

/* ---- global and dialog data (dialog data in the live state) ---- */

static ini_t *globals;

/* Global data is the controller's, shared by all its programs: kept in GlobalData.ini of the
 * data root, read again before each use and written after each change (set: the ident). */
static void globals_sync(const char *set, const char *data, int add)
{
    char *f = root_file("GlobalData.ini");
    ini_free(globals);
    globals = is_file(f) ? ini_load(f, 1) : ini_new();
    if (set && (!add || !ini_get(globals, "", set))) {
        ini_set(globals, "", set, data);
        ini_save(globals, f, 1);
    }
    free(f);
}

API int SetGlobalData(const char *ident, const char *data)
{
    GUARD;
    globals_sync(ident ? ident : "", data, 0);
    return FZ_OK;
}

API int AddGlobalData(const char *ident, const char *data)
{
    GUARD;
    globals_sync(ident ? ident : "", data, 1);
    return FZ_OK;
}

API int GetGlobalData(const char *ident, wchar16 *data)
{
    GUARD;
    globals_sync(NULL, NULL, 0);
    const char *v = ini_get(globals, "", ident);
    put_u16(data, 1024, v);
    return v ? FZ_OK : FZ_NOTFOUND;
}

API int CreateDialogData(const char *dialogId)
{
    GUARD;
    if (!dialogs) dialogs = ini_new();
    if (ini_has_section(dialogs, dialogId)) return FZ_ERROR;
    ini_set(dialogs, dialogId ? dialogId : "", "", "");
    ini_del(dialogs, dialogId, "", 0);
    return FZ_OK;
}

API int DeleteDialogData(const char *dialogId)
{
    GUARD;
    return ini_del(dialogs, dialogId, NULL, 1) ? FZ_OK : FZ_NOTFOUND;
}

API int SetDialogData(const char *dialogId, const char *ident, const char *data)
{
    GUARD;
    if (!dialogs) dialogs = ini_new();
    ini_set(dialogs, dialogId ? dialogId : "", ident ? ident : "", data);
    return FZ_OK;
}

API int _GetDialogData_0(const char *dialogId, const char *ident, void **commData)
{
    GUARD;
    return give_u16(ini_get(dialogs, dialogId, ident), commData);
}

API int _GetDialogData_1(void *commData) { return release(commData); }

/* ---- profile data: INI files read and written ("" is Profile.ini in the data root) ---- */

static wchar16 **prof_keys, **prof_vals;
static int prof_count, prof_next;

API int SetProfileData0(const char *fileName, const char *section, const char *key, const char *data)
{
    GUARD;
    char *f = data_file(fileName, "Profile.ini");
    ini_t *ini = ini_load(f, 0);
    ini_set(ini, section ? section : "", key ? key : "", data);
    int r = ini_save(ini, f, 0);
    ini_free(ini);
    free(f);
    return r;
}

API int GetProfileData0(const char *fileName, const char *section)
{
    GUARD;
    for (int i = 0; i < prof_count; i++) { free(prof_keys[i]); free(prof_vals[i]); }
    free(prof_keys);
    free(prof_vals);
    char *f = data_file(fileName, "Profile.ini");
    ini_t *ini = ini_load(f, 0);
    prof_count = ini_count(ini, section);
    prof_next = 0;
    prof_keys = calloc(prof_count + 1, sizeof(wchar16 *));
    prof_vals = calloc(prof_count + 1, sizeof(wchar16 *));
    for (int i = 0; i < prof_count; i++) {
        const char *v, *k = ini_key_at(ini, section, i, &v);
        prof_keys[i] = u8_to_u16(k);
        prof_vals[i] = u8_to_u16(v);
    }
    ini_free(ini);
    free(f);
    return prof_count;
}

API int GetProfileData1(void **keyAddress, void **dataAddress)
{
    GUARD;
    if (prof_next >= prof_count) { *keyAddress = *dataAddress = NULL; return FZ_NOTFOUND; }
    *keyAddress = prof_keys[prof_next];
    *dataAddress = prof_vals[prof_next++];
    return FZ_OK;
}

static int profile_delete(const char *fileName, const char *section, const char *key, int header)
{
    char *f = data_file(fileName, "Profile.ini");
    ini_t *ini = ini_load(f, 0);
    int found = ini_del(ini, section, key, header);
    int r = found ? ini_save(ini, f, 0) : FZ_NOTFOUND;
    ini_free(ini);
    free(f);
    return r;
}

API int DeleteProfileData0(const char *fileName, const char *section, const char *key)
{
    GUARD;
    return profile_delete(fileName, section, key ? key : "", 0);
}

API int DeleteProfileData1(const char *fileName, const char *section, int deleteSectionHeader)
{
    GUARD;
    return profile_delete(fileName, section, NULL, deleteSectionHeader);
}

/* ---- text data: <data root>/Text/<ident>.txt, else <bin>/Text/<ident>.txt, lines key=text ---- */

typedef struct textcache { char *key; wchar16 *text; struct textcache *next; } textcache;
typedef struct { ini_t *texts; textcache *cache; } textdata;
static textdata keys_only;

API void *OpenTextData(const char *ident)
{
    GUARD;
    textdata *t = calloc(1, sizeof *t);
    char *name = xprintf("Text/%s.txt", ident ? ident : "");
    char *dirs[2] = { root_file(name), xprintf("%s%s", app_dir(), name) };
    for (int i = 0; i < 2; i++) {
        char *p = native_path(dirs[i]);
        if (!t->texts && is_file(p)) t->texts = ini_load(p, 0);
        free(p);
        free(dirs[i]);
    }
    free(name);
    if (!t->texts) t->texts = ini_new();
    return t;
}

API int CloseTextData(void *handle)
{
    GUARD;
    textdata *t = handle;
    if (!t) return FZ_ERROR;
    for (textcache *c = t->cache, *n; c; c = n) { n = c->next; free(c->key); free(c->text); free(c); }
    ini_free(t->texts);
    free(t);
    return FZ_OK;
}

/* A key with no text answers the key itself. */
API const wchar16 *GetText(void *handle, const char *textIdent)
{
    GUARD;
    textdata *t = handle ? handle : &keys_only;
    const char *key = textIdent ? textIdent : "", *text = NULL;
    for (textcache *c = t->cache; c; c = c->next)
        if (strcmp(c->key, key) == 0) return c->text;
    for (int i = 0; t->texts && !text && i < ini_section_count(t->texts); i++)
        text = ini_get(t->texts, ini_section_at(t->texts, i), key);
    textcache *c = calloc(1, sizeof *c);
    c->key = xstrdup(key);
    c->text = u8_to_u16(text ? text : key);
    c->next = t->cache;
    t->cache = c;
    return c->text;
}

/* The controller's texts are in one language here, so a string translates to itself. */
API int _GetLanguageString0(const char *srcString, void **commData) { return give_u16(srcString ? srcString : "", commData); }
API int _GetLanguageString1(void *commData) { return release(commData); }

/* ---- system, memory, camera and time information ---- */

/* The operating mode the startup setting chose (Configuration/operatingMode, as StartupForm
 * stores it; 0 = standard when unset). */
API int GetOperatingMode2(void)
{
    GUARD;
    const char *v = ini_get(sysdata(), "Configuration", "operatingMode");
    return v ? atoi(v) : 0;
}

/* A controller (not the PC simulator) with no camera connected, on this machine. Kinds as
 * FZ_FormBase.SystemInfoKind numbers them. */
API int GetSystemInfo2(int kind)
{
    struct utsname un;
    int major = 0, minor = 0;
    if (uname(&un) == 0) sscanf(un.release, "%d.%d", &major, &minor);
    switch (kind) {
    case 2: return (int)(sysconf(_SC_PHYS_PAGES) / 1024 * sysconf(_SC_PAGESIZE) / 1024); /* SystemMemorySize, MB */
    case 4:                 /* ControllerModel (DeviceType, PlayAppType, ...): a controller, not -1 (PC); */
        return getenv("FZ_DEVICE_TYPE") ? atoi(getenv("FZ_DEVICE_TYPE")) : 0; /* the setting names another */
    case 5: return 0;       /* CameraType: digital */
    case 6: return 1;       /* OsType: the controller's own, not 0 (a PC) */
    case 20: return major;  /* osMajorVersion */
    case 21: return minor;  /* osMinorVersion */
    case 22: return (int)sizeof(void *) * 8; /* osBitNumber */
    case 103: return -1;    /* SYSINFO_AUTOEXECMODE: none */
    case 105: return 1;     /* HasFileSystem */
    default: return 0;      /* no camera (MaxCameraCount, MaxHdrCameraNum), versions, options off */
    }
}

API int GetMemoryInfo(int kind)
{
    struct sysinfo si;
    if (sysinfo(&si) != 0) return 0;
    unsigned long long mb = 1024ULL * 1024 / si.mem_unit;
    switch (kind) {
    case 10000: return (int)(si.totalram / mb);
    case 10001: return (int)((si.freeram + si.bufferram) / mb);
    case 10002: return (int)((si.totalram + si.totalswap) / mb);
    case 10003: return (int)((si.freeram + si.bufferram + si.freeswap) / mb);
    case 10004: return (int)((si.totalram + si.totalswap) / mb);
    case 10005: return (int)((si.freeram + si.freeswap) / mb);
    default: return 0;
    }
}

API int fzc_memory_info(int kind) { return GetMemoryInfo(kind); }

/* No camera is connected. */
API int GetCameraInfo2(int cameraNo, int kind, int multiLineNo) { (void)cameraNo; (void)kind; (void)multiLineNo; return -1; }

API int GetCameraType(int cameraNo, int multiLineNo, wchar16 *cameraType)
{
    (void)cameraNo; (void)multiLineNo;
    put_u16(cameraType, 256, "");
    return FZ_NOTFOUND;
}

API int GetCameraList0(int *cameraCount, void **commData)
{
    *cameraCount = 0;
    *commData = NULL;
    return FZ_OK;
}

API int GetCameraList1(void *commData) { low_free(commData); return FZ_OK; }

typedef struct { short year, month, dayOfWeek, day, hour, minute, second, milliseconds; } systemtime;

API int GetTime(int kind, systemtime *st)
{
    GUARD;
    struct timespec ts;
    clock_gettime(CLOCK_REALTIME, &ts);
    time_t now = ts.tv_sec + clock_offset;
    struct tm tm;
    if (kind == 0) gmtime_r(&now, &tm); else localtime_r(&now, &tm);
    st->year = tm.tm_year + 1900;
    st->month = tm.tm_mon + 1;
    st->dayOfWeek = tm.tm_wday;
    st->day = tm.tm_mday;
    st->hour = tm.tm_hour;
    st->minute = tm.tm_min;
    st->second = tm.tm_sec;
    st->milliseconds = ts.tv_nsec / 1000000;
    return FZ_OK;
}

/* The machine's clock is not changed: the difference is kept and added to later readings. */
API int SetTime(int kind, const systemtime *st)
{
    GUARD;
    struct tm tm = { 0 };
    tm.tm_year = st->year - 1900;
    tm.tm_mon = st->month - 1;
    tm.tm_mday = st->day;
    tm.tm_hour = st->hour;
    tm.tm_min = st->minute;
    tm.tm_sec = st->second;
    tm.tm_isdst = -1;
    time_t want = kind == 0 ? timegm(&tm) : mktime(&tm);
    if (want == (time_t)-1) return FZ_ERROR;
    clock_offset = want - time(NULL);
    return FZ_OK;
}

static double now_ms(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return ts.tv_sec * 1000.0 + ts.tv_nsec / 1e6;
}

API void StartTimer(double *start) { *start = now_ms(); }
API void GetTimer(double start, double *time) { *time = now_ms() - start; }

/* ---- I/O: each channel keeps what was put on it; data sent comes back on receive ---- */

static ini_t *io;
typedef struct chan { char *ident; char *data; size_t len; struct chan *next; } chan;
static chan *chans;

static chan *channel(const char *ident)
{
    for (chan *c = chans; c; c = c->next)
        if (streqi(c->ident, ident)) return c;
    chan *c = calloc(1, sizeof *c);
    c->ident = xstrdup(ident);
    c->next = chans;
    return chans = c;
}

static int io_put(const char *ident, const char *what, long value)
{
    if (!io) io = ini_new();
    char *v = xprintf("%ld", value);
    ini_set(io, ident ? ident : "", what, v);
    free(v);
    return FZ_OK;
}

static long io_get(const char *ident, const char *what)
{
    const char *v = ini_get(io, ident, what);
    return v ? strtol(v, NULL, 10) : 0;
}

API int IoInitialize(const char *ioIdent) { GUARD; return io_put(ioIdent, "initialized", 1); }
API int PutAll(const char *ioIdent, unsigned int data) { GUARD; return io_put(ioIdent, "all", (long)data); }
API unsigned int GetAll(const char *ioIdent) { GUARD; return (unsigned int)io_get(ioIdent, "all"); }
API int RunOut(const char *ioIdent, int state) { GUARD; return io_put(ioIdent, "run", state); }
API int ErrorOut(const char *ioIdent, int errorKind) { GUARD; return io_put(ioIdent, "error", errorKind); }

API int PutPort(const char *ioIdent, int portNo, int data)
{
    GUARD;
    char *k = xprintf("port%d", portNo);
    io_put(ioIdent, k, data);
    free(k);
    return FZ_OK;
}

API int GetPort(const char *ioIdent, int portNo)
{
    GUARD;
    char *k = xprintf("port%d", portNo);
    long v = io_get(ioIdent, k);
    free(k);
    return (int)v;
}

static int io_send(const char *ioIdent, const void *data, int size)
{
    chan *c = channel(ioIdent);
    if (size < 0) return FZ_ERROR;
    c->data = realloc(c->data, c->len + size + 1);
    memcpy(c->data + c->len, data, size);
    c->len += size;
    return FZ_OK;
}

API int SendData(const char *ioIdent, const void *outputData, int outputSize, const void *parameter, int parameterSize)
{
    GUARD;
    (void)parameter; (void)parameterSize;
    return io_send(ioIdent, outputData, outputData ? outputSize : 0);
}

API int SendString(const char *ioIdent, const char *outputString)
{
    GUARD;
    return io_send(ioIdent, outputString, outputString ? (int)strlen(outputString) : 0);
}

API int ReceiveData0(const char *ioIdent, void **commData, int *inputSize, const void *parameter, int parameterSize)
{
    GUARD;
    (void)parameter; (void)parameterSize;
    chan *c = channel(ioIdent);
    char *buf = low_alloc(c->len + 4);
    *(int *)buf = (int)c->len;
    memcpy(buf + 4, c->data, c->len);
    *commData = buf;
    *inputSize = (int)c->len;
    c->len = 0;
    return FZ_OK;
}

API int ReceiveData1(void *commData) { low_free(commData); return FZ_OK; }

API int GetIoModuleIdent(int ioModuleNo, wchar16 *ioModuleIdent)
{
    GUARD;
    char *k = xprintf("ioIdent%d", ioModuleNo);
    const char *v = ini_get(sysdata(), "IoModule", k);
    put_u16(ioModuleIdent, 256, v);
    free(k);
    return v ? FZ_OK : FZ_NOTFOUND;
}

static int last_event, last_event_parameter;

API int RaiseOptionEvent(int eventNo, int parameter)
{
    GUARD;
    last_event = eventNo;
    last_event_parameter = parameter;
    return FZ_OK;
}

API int fzc_option_event(int eventNo, int parameter) { return RaiseOptionEvent(eventNo, parameter); }

/* This stand-in is the controller, on this machine. */
API int GetRemoteOperationStatus(void) { return 0; }
API int IsRemoteOperation(void) { return 0; }

/* ---- image display (the renderer is not rebuilt: nothing is drawn) ---- */

API int RefreshImageWindow(void *handle) { (void)handle; return FZ_OK; }
API int SetupDisp(void *handle, int unitNo, int subNo, double *magnification, int originX, int originY)
{
    (void)handle; (void)unitNo; (void)subNo; (void)originX; (void)originY;
    if (magnification && *magnification <= 0) *magnification = 1.0;
    return FZ_OK;
}
API int SetupDispThrough(void *handle, int unitNo) { (void)handle; (void)unitNo; return FZ_OK; }
API int ImageUpdate(void) { return FZ_OK; }

/* No help viewer is installed. */
API int ShowHelp(const char *fileName) { (void)fileName; return FZ_ERROR; }

/* Writes the X screen as a 24-bit BMP file. */
typedef struct { int width, height, xoffset, format; char *data; int byte_order, bitmap_unit, bitmap_bit_order, bitmap_pad, depth, bytes_per_line, bits_per_pixel; } ximage;

API int ScreenCapture(const char *fileName)
{
    GUARD;
    void *dpy = x_display();
    unsigned long (*root_of)(void *) = (unsigned long (*)(void *))x_sym("libX11.so.6", "XDefaultRootWindow");
    ximage *(*get)(void *, unsigned long, int, int, unsigned, unsigned, unsigned long, int) =
        (ximage *(*)(void *, unsigned long, int, int, unsigned, unsigned, unsigned long, int))x_sym("libX11.so.6", "XGetImage");
    int (*destroy)(void *) = (int (*)(void *))x_sym("libX11.so.6", "XFree");
    if (!dpy || !root_of || !get) return FZ_ERROR;
    int w, h;
    screen_size(&w, &h);
    ximage *img = get(dpy, root_of(dpy), 0, 0, w, h, ~0UL, 2 /* ZPixmap */);
    if (!img || img->bits_per_pixel != 32) return FZ_ERROR;
    char *path = data_file(fileName, "capture.bmp");
    FILE *f = fopen(path, "wb");
    free(path);
    if (!f) return FZ_ERROR;
    int row = (w * 3 + 3) & ~3;
    unsigned int size = 54 + row * h, zero = 0, offset = 54, info = 40, planes = 1 | (24 << 16);
    fwrite("BM", 1, 2, f);
    fwrite(&size, 4, 1, f); fwrite(&zero, 4, 1, f); fwrite(&offset, 4, 1, f);
    fwrite(&info, 4, 1, f); fwrite(&w, 4, 1, f); fwrite(&h, 4, 1, f); fwrite(&planes, 4, 1, f);
    for (int i = 0; i < 6; i++) fwrite(&zero, 4, 1, f);
    unsigned char *line = calloc(row, 1);
    for (int y = h - 1; y >= 0; y--) {
        const unsigned char *src = (const unsigned char *)img->data + (size_t)y * img->bytes_per_line;
        for (int x = 0; x < w; x++) memcpy(line + x * 3, src + x * 4, 3);
        fwrite(line, 1, row, f);
    }
    free(line);
    if (destroy) destroy(img->data), destroy(img);
    return fclose(f) == 0 ? FZ_OK : FZ_ERROR;
}

/* ---- program start: a program of the application folder; a .exe runs under this Mono ---- */

static char **command_line(const char *exeName, const char *argument)
{
    char *exe = native_path(exeName);
    if (exe[0] != '/' && !is_file(exe)) {
        char *inbin = xprintf("%s%s", app_dir(), exe), *p = native_path(inbin);
        free(exe);
        free(inbin);
        exe = p;
    }
    if (!is_file(exe)) { free(exe); return NULL; }
    size_t n = strlen(exe), cap = 8, argc = 0;
    char **argv = calloc(cap, sizeof(char *));
    if (n > 4 && strcasecmp(exe + n - 4, ".exe") == 0) {
        char self[4096];
        ssize_t len = readlink("/proc/self/exe", self, sizeof self - 1);
        self[len > 0 ? len : 0] = 0;
        argv[argc++] = xstrdup(len > 0 ? self : "mono");
    }
    argv[argc++] = exe;
    /* Windows rules: blanks separate, double quotes group. */
    const char *p = argument ? argument : "";
    while (*p) {
        while (*p == ' ' || *p == '\t') p++;
        if (!*p) break;
        char *arg = calloc(strlen(p) + 1, 1), *o = arg;
        int quoted = 0;
        for (; *p && (quoted || (*p != ' ' && *p != '\t')); p++) {
            if (*p == '"') quoted = !quoted;
            else *o++ = *p;
        }
        if (argc + 2 >= cap) argv = realloc(argv, (cap *= 2) * sizeof(char *));
        argv[argc++] = arg;
    }
    argv[argc] = NULL;
    return argv;
}

static void free_argv(char **argv)
{
    for (char **a = argv; a && *a; a++) free(*a);
    free(argv);
}

/* A class of the caller's Forms (Mono's System.Windows.Forms, through Mono's embedding API), or NULL. */
static void *forms_class(const char *cls)
{
    void *(*image)(const char *) = dlsym(RTLD_DEFAULT, "mono_image_loaded");
    void *(*klass)(void *, const char *, const char *) = dlsym(RTLD_DEFAULT, "mono_class_from_name");
    void *img = image ? image("System.Windows.Forms") : NULL;
    return img ? klass(img, "System.Windows.Forms", cls) : NULL;
}

/* A method of the caller's Forms on obj (NULL for a static one): its result, or NULL when the
 * caller has no Forms or the method threw. */
static void *forms_call(const char *cls, const char *name, int argc, void *obj, void **args)
{
    void *(*method)(void *, const char *, int) = dlsym(RTLD_DEFAULT, "mono_class_get_method_from_name");
    void *(*invoke)(void *, void *, void **, void **) = dlsym(RTLD_DEFAULT, "mono_runtime_invoke");
    void *c = forms_class(cls), *m = c ? method(c, name, argc) : NULL, *exc = NULL, *r = m ? invoke(m, obj, args, &exc) : NULL;
    return exc ? NULL : r;
}

/* Mono's X11 driver gives every key to the window it holds as focused (its FocusWindow), disabled
 * or not: swaps that with *focus (the caller keeps none while it waits, as a disabled window on Windows). */
static void forms_swap_focus(void **focus)
{
    void *(*field)(void *, const char *) = dlsym(RTLD_DEFAULT, "mono_class_get_field_from_name");
    void *(*vtable)(void *, void *) = dlsym(RTLD_DEFAULT, "mono_class_vtable"), *(*domain)(void) = dlsym(RTLD_DEFAULT, "mono_domain_get");
    void (*get)(void *, void *, void *) = dlsym(RTLD_DEFAULT, "mono_field_static_get_value"), (*set)(void *, void *, void *) = dlsym(RTLD_DEFAULT, "mono_field_static_set_value");
    void *c = forms_class("XplatUIX11"), *f = c ? field(c, "FocusWindow") : NULL, *vt = f ? vtable(domain(), c) : NULL, *was = NULL;
    if (!vt) return;
    get(vt, f, &was);
    set(vt, f, focus);
    *focus = was;
}

/* Runs the program and waits: answers its exit code, or -1 when it cannot start. Programs run in
 * the application folder, where they start the programs they name without a folder. The caller
 * waits as under a modal dialog: its open menu closes (and lets go of the pointer), its forms are
 * disabled (with all their controls, so that no activation gives one the focus back) and take no
 * input, and their window messages and timers go on. */
API int Execute(const char *exeName, const char *argument)
{
    char **argv = command_line(exeName, argument);
    if (!argv) return FZ_ERROR;
    pid_t pid;
    posix_spawn_file_actions_t in_bin;
    posix_spawn_file_actions_init(&in_bin);
    posix_spawn_file_actions_addchdir_np(&in_bin, app_dir());
    int status = 0, r = posix_spawn(&pid, argv[0], &in_bin, NULL, argv, environ), n = 0;
    posix_spawn_file_actions_destroy(&in_bin);
    free_argv(argv);
    if (r != 0) return FZ_ERROR;
    void *(*unbox)(void *) = dlsym(RTLD_DEFAULT, "mono_object_unbox"), *forms = forms_call("Application", "get_OpenForms", 0, NULL, NULL), *form, *off[32];
    char on = 0;
    forms_call("ToolStripManager", "FireAppClicked", 0, NULL, NULL);
    for (int i = 0; n < 32 && forms && (form = forms_call("FormCollection", "get_Item", 1, forms, (void *[]){ &i })); i++) {
        void *handle = *(void **)unbox(forms_call("Control", "get_Handle", 0, form, NULL));
        if (*(char *)unbox(forms_call("XplatUI", "IsEnabled", 1, NULL, (void *[]){ &handle })))
            forms_call("Control", "set_Enabled", 1, off[n++] = form, (void *[]){ &on });
    }
    void *focus = NULL, *none = NULL;
    forms_swap_focus(&focus);
    if (focus) forms_call("XplatUI", "SendMessage", 4, NULL, (void *[]){ &focus, &(int){ 8 /* WM_KILLFOCUS */ }, &none, &none });
    while ((r = waitpid(pid, &status, WNOHANG)) == 0 || (r < 0 && errno == EINTR)) {
        forms_call("Application", "DoEvents", 0, NULL, NULL);
        usleep(20000);
    }
    for (on = 1; n > 0; n--) forms_call("Control", "set_Enabled", 1, off[n - 1], (void *[]){ &on });
    if (focus) forms_call("XplatUI", "SetFocus", 1, NULL, (void *[]){ &focus });
    if (r < 0) return 0;
    return WIFEXITED(status) ? WEXITSTATUS(status) : FZ_ERROR;
}

/* Starts the program and returns at once: 0, or -1 when it cannot start. */
API int Execute2(const char *exeName, const char *argument)
{
    char **argv = command_line(exeName, argument);
    if (!argv) return FZ_ERROR;
    pid_t pid = fork();
    if (pid == 0) {
        if (fork() == 0) {
            setsid();
            if (chdir(app_dir()) != 0) _exit(127);
            execv(argv[0], argv);
        }
        _exit(0);
    }
    free_argv(argv);
    if (pid < 0) return FZ_ERROR;
    while (waitpid(pid, NULL, 0) < 0 && errno == EINTR) {}
    return FZ_OK;
}
