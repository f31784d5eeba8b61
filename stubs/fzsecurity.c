/* Stand-in for the controller's FZ-VBSupport.dll, part 4: the sign-in service (user accounts,
 * login, access control, security parameters). Kept in Security/Security.ini of the data root and
 * written on every change: [Accounts] name=group,password; [AccessControl] name=group mask
 * (bit g lets user group g in; 0 or no rule lets everyone in); [Parameters] ident=value.
 * While no account exists, security is not set up: every login and every request is accepted,
 * as user group 0. Once an account exists, a login needs its name and password, and the
 * account calls need the name and password of a group-0 account. A password policy set through
 * passwordPolicy is kept by its parts; SetUserAccount refuses a password that breaks it (-2). */
#define _GNU_SOURCE
#include "fzcore.h"
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

static ini_t *sec;
static char *login_name;
static int login_group = -1;
static void __attribute__((constructor)) share_security(void) { live_share("Security.ini", 'n', &sec); }

void security_reset(void)
{
    ini_free(sec);
    sec = NULL;
    free(login_name);
    login_name = NULL;
    login_group = -1;
}

static ini_t *store(void)
{
    data_root();
    if (!sec) {
        char *f = root_file("Security/Security.ini");
        sec = ini_load(f, 1);
        free(f);
    }
    return sec;
}

static int save(void)
{
    char *f = root_file("Security/Security.ini");
    int r = ini_save(store(), f, 1);
    free(f);
    return r;
}

/* The user group of a name and password, or -1 when they do not sign in. */
static int group_of(const char *name, const char *password)
{
    if (ini_count(store(), "Accounts") == 0) return 0;
    const char *v = ini_get(store(), "Accounts", name);
    if (!v || !strchr(v, ',') || strcmp(strchr(v, ',') + 1, password ? password : "") != 0) return -1;
    return atoi(v);
}

static int admin(const char *name, const char *password) { return group_of(name, password) == 0; }

API int UserLogin(const char *userName, const char *password)
{
    GUARD;
    int g = group_of(userName, password);
    if (g < 0) return FZ_NOTFOUND;
    free(login_name);
    login_name = xstrdup(userName);
    login_group = g;
    return FZ_OK;
}

API int UserLogout(void)
{
    GUARD;
    free(login_name);
    login_name = NULL;
    login_group = -1;
    return FZ_OK;
}

/* Answers the logged-in user's group (-1: nobody). */
API int GetUserLoginInfo(wchar16 *userName)
{
    GUARD;
    store();
    put_u16(userName, 256, login_name);
    return login_group;
}

/* -2 when a password breaks the policy: shorter than passwordMinimumLength, or (passwordFormat 1)
 * without both letters and digits. */
static int policy(const char *password)
{
    const char *len = ini_get(store(), "Parameters", "passwordMinimumLength");
    const char *format = ini_get(store(), "Parameters", "passwordFormat");
    int letters = 0, digits = 0;
    for (const char *c = password; *c; c++) {
        if ((*c >= 'a' && *c <= 'z') || (*c >= 'A' && *c <= 'Z')) letters = 1;
        if (*c >= '0' && *c <= '9') digits = 1;
    }
    if (len && atoi(len) > 0 && (int)strlen(password) < atoi(len)) return -2;
    if (format && atoi(format) == 1 && !(letters && digits)) return -2;
    return FZ_OK;
}

API int SetUserAccount(const char *_userName, const char *_password, const char *userName, int userGroupNo, const char *password)
{
    GUARD;
    if (!admin(_userName, _password)) return FZ_ERROR;
    if (!userName || !*userName || userGroupNo < 0) return FZ_ERROR;
    if (policy(password ? password : "")) return -2;
    char *v = xprintf("%d,%s", userGroupNo, password ? password : "");
    ini_set(store(), "Accounts", userName, v);
    free(v);
    return save();
}

API int DeleteUserAccount(const char *_userName, const char *_password, const char *userName)
{
    GUARD;
    if (!admin(_userName, _password)) return FZ_ERROR;
    if (!ini_del(store(), "Accounts", userName ? userName : "", 0)) return FZ_NOTFOUND;
    return save();
}

/* "<name>=<value>" for each key of a section, back to back as UTF-16 strings. */
static int list(const char *section, int *endFlag, int *count, void **data)
{
    int n = ini_count(store(), section);
    size_t size = 2;
    char **lines = calloc(n + 1, sizeof(char *));
    for (int i = 0; i < n; i++) {
        const char *v, *k = ini_key_at(store(), section, i, &v);
        lines[i] = xprintf("%s=%s", k, v);
        wchar16 *w = u8_to_u16(lines[i]);
        size += (u16len(w) + 1) * 2;
        free(w);
    }
    char *buf = low_alloc(size), *o = buf;
    for (int i = 0; i < n; i++) {
        wchar16 *w = u8_to_u16(lines[i]);
        size_t len = (u16len(w) + 1) * 2;
        memcpy(o, w, len);
        o += len;
        free(w);
        free(lines[i]);
    }
    free(lines);
    *endFlag = 1;
    *count = n;
    *data = buf;
    return FZ_OK;
}

API int GetUserAccountList0(const char *_userName, const char *_password, int *endFlag, int *count, void **list_)
{
    GUARD;
    *endFlag = 1;
    *count = 0;
    *list_ = NULL;
    return admin(_userName, _password) ? list("Accounts", endFlag, count, list_) : FZ_ERROR;
}

API int GetUserAccountList1(const char *_userName, const char *_password, int startNo, int *endFlag, int *count, void *list_)
{
    (void)_userName; (void)_password; (void)startNo; (void)list_;
    *endFlag = 1;
    *count = 0;
    return FZ_OK;
}

API int GetUserAccountList2(void *list_) { low_free(list_); return FZ_OK; }

API int SetAccessControl(const char *_userName, const char *_password, const char *name, int userGroup)
{
    GUARD;
    if (!admin(_userName, _password)) return FZ_ERROR;
    char *v = xprintf("%d", userGroup);
    ini_set(store(), "AccessControl", name ? name : "", v);
    free(v);
    return save();
}

API int GetAccessControlList0(const char *_userName, const char *_password, int *endFlag, int *count, void **list_)
{
    GUARD;
    *endFlag = 1;
    *count = 0;
    *list_ = NULL;
    return admin(_userName, _password) ? list("AccessControl", endFlag, count, list_) : FZ_ERROR;
}

API int GetAccessControlList1(const char *_userName, const char *_password, int startNo, int *endFlag, int *count, void *list_)
{
    return GetUserAccountList1(_userName, _password, startNo, endFlag, count, list_);
}

API int GetAccessControlList2(void *list_) { low_free(list_); return FZ_OK; }

/* 1: allowed; 0: a stored rule keeps the logged-in user (or nobody logged in) out. */
API int CheckAccessControl(const char *name)
{
    GUARD;
    const char *v = ini_get(store(), "AccessControl", name);
    int mask = v ? atoi(v) : 0;
    if (mask == 0) return 1;
    return login_group >= 0 && login_group < 31 && (mask & (1 << login_group)) ? 1 : 0;
}

API int CheckAccessControl_NoOperationLog(const char *name) { return CheckAccessControl(name); }

API int SetSecurityParameter(const char *_userName, const char *_password, const char *dataIdent, const char *data)
{
    GUARD;
    if (!admin(_userName, _password)) return FZ_ERROR;
    ini_set(store(), "Parameters", dataIdent ? dataIdent : "", data);
    /* "passwordPolicy" is "length,format,days" (-1: off); each part is kept under its own name */
    if (dataIdent && strcmp(dataIdent, "passwordPolicy") == 0 && data) {
        const char *names[3] = { "passwordMinimumLength", "passwordFormat", "passwordValidDays" };
        const char *p = data;
        for (int i = 0; i < 3 && p; i++, p = strchr(p, ',') ? strchr(p, ',') + 1 : NULL) {
            char *part = xprintf("%d", atoi(p));
            ini_set(store(), "Parameters", names[i], part);
            free(part);
        }
    }
    return save();
}

API int GetSecurityParameter(const char *_userName, const char *_password, const char *dataIdent, wchar16 *data)
{
    GUARD;
    const char *v = admin(_userName, _password) ? ini_get(store(), "Parameters", dataIdent) : NULL;
    put_u16(data, 1024, v);
    return v ? FZ_OK : FZ_NOTFOUND;
}

/* Clears accounts, access control and parameters. */
API int ClearSecurityData(const char *_userName, const char *_password, int mode)
{
    GUARD;
    (void)mode;
    if (!admin(_userName, _password)) return FZ_ERROR;
    ini_del_sections(store(), "");
    return save();
}

/* "" is the data root's Security/Security.ini (always up to date); another name gets a copy. */
API int SaveSecurityData(const char *_userName, const char *_password, const char *fileName)
{
    GUARD;
    if (!admin(_userName, _password)) return FZ_ERROR;
    char *f = data_file(fileName, "Security/Security.ini");
    int r = ini_save(store(), f, 1);
    free(f);
    return r;
}

API int LoadSecurityData(const char *_userName, const char *_password, const char *fileName)
{
    GUARD;
    if (!admin(_userName, _password)) return FZ_ERROR;
    char *f = data_file(fileName, "Security/Security.ini");
    int found = is_file(f);
    if (found) {
        ini_t *in = ini_load(f, 1);
        ini_del_sections(store(), "");
        ini_copy_sections(store(), in, "", "");
        ini_free(in);
    }
    free(f);
    return found ? save() : FZ_NOTFOUND;
}
