/* Stand-in for the controller's FZ-SharedData.dll: the application folder, the data paths, the
 * core (controller connection) numbers and the language ident. This machine is the one
 * controller here: every core connection goes to it, as core 0. Links libFZ-VBSupport.so. */
#include "fzcommon.h"
#include <stdlib.h>

char *fzc_path(int kind);
const char *fzc_language(void);

static int current_core;
static void *top_window;

/* bin/ with its trailing separator. */
API const wchar16 *GetCoreRAPath(void)
{
    static wchar16 *path;
    if (!path) path = u8_to_u16(app_dir());
    return path;
}

API int GetCoreRANo(void) { return current_core; }
/* One controller is connected. */
API int GetCoreRACount(void) { return 1; }
API int SetCurrentCoreRA(int coreRANo) { (void)coreRANo; current_core = 0; return 0; }
API int SetCoreRATopWindow(int coreRANo, void *hWnd) { (void)coreRANo; top_window = hWnd; return 0; }

API const wchar16 *GetLanguageIdent(void)
{
    static wchar16 *ident;
    if (!ident) ident = u8_to_u16(fzc_language());
    return ident;
}

API int CreateCoreRAProcess(const wchar16 *path, int remoteConnect, const wchar16 *serverIpAddress, int multiLineNo)
{
    (void)path; (void)remoteConnect; (void)serverIpAddress; (void)multiLineNo;
    return 0;
}

API int SetCoreRAInfo(const wchar16 *path, int remoteConnect, const wchar16 *serverIpAddress, int multiLineNo)
{
    return CreateCoreRAProcess(path, remoteConnect, serverIpAddress, multiLineNo);
}

API int TerminateCoreRAProcess(int coreRANo) { (void)coreRANo; return 0; }

/* Same folders as GetFzPath; each answer stays valid for the life of the process. */
API const wchar16 *GetDataPath(int kind)
{
    typedef struct known { int kind; wchar16 *path; struct known *next; } known;
    static known *paths;
    for (known *k = paths; k; k = k->next)
        if (k->kind == kind) return k->path;
    known *k = calloc(1, sizeof *k);
    char *p = fzc_path(kind);
    k->kind = kind;
    k->path = u8_to_u16(p);
    k->next = paths;
    paths = k;
    free(p);
    return k->path;
}
