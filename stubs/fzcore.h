/* Internal interface between the source files of the controller stand-in libFZ-VBSupport.so
 * (fzcore.c, fzscene.c, fzfiles.c, fzsecurity.c). Not a stand-in itself. */
#ifndef FZCORE_H
#define FZCORE_H
#include "fzcommon.h"

/* One lock for the whole controller state; GUARD holds it until the entry point returns. */
int fz_lock(void);
void fz_unlock(int *unused);
#define GUARD __attribute__((cleanup(fz_unlock))) int guard_ = fz_lock()

/* What the controller holds while it runs is one live state for every process on the data root:
 * an ini ('n', kept in the file of that name under RAMDisk/.controller/; NULL until it is read
 * from the saved settings), an int ('i'), a long ('l') or a malloc'd string ('s') under its name
 * in that folder's State.ini. */
void live_share(const char *file, char kind, void *p);
/* The controller's storage (GetFzPath kind 1), where its saved settings lie. */
#define SAVED "path1/"

/* The data root (setting FZ_DATA_ROOT, default <bin>/../data/), with its trailing '/'. A change
 * of the setting drops the state held in memory, which is then read again from the new root. */
const char *data_root(void);
char *root_file(const char *name);
/* A caller's file name: "" gives def in the data root; a relative name is under the data root. */
char *data_file(const char *name, const char *def);
char *fz_path(int kind);

/* Results the data calls share. */
enum { FZ_OK = 0, FZ_NOTFOUND = 1, FZ_ERROR = -1 };

/* Hands a UTF-8 string to a two-step getter (_..._0): malloc'd UTF-16, freed by _..._1. */
int give_u16(const char *s, void **commData);
/* fzscenemacro.c: the macro editor's keyed scene data and the "direct" scene macro command. */
char *scene_macro_get(ini_t *model, const char *sec, const char *ident);
int scene_macro_set(ini_t *model, const char *sec, const char *ident, const char *data, int *result);

/* State held in memory, loaded from the data root on first use. */
ini_t *sysdata(void);
int LoadSystemData(const char *fileName);
ini_t *model(void);
int model_save(const char *file);
int model_load(const char *file);
void model_reset(void);
void security_reset(void);
int current_scene(void);
int current_group(void);
int scene_measure(const char *file);
int unit_count(int sceneNo);
const char *unit_item(int sceneNo, int unitNo);
const char *unit_title(int sceneNo, int unitNo);
int unit_disabled(int sceneNo, int unitNo);
long image_log_count(void);
char *image_log_file(int no);
void image_log_add(const char *file);
void image_log_reset(void);
/* fzai.c: a datum the unit works out (SystemInfo, AI items), else NULL; a datum set on it. */
const char *ai_datum(int unitNo, const char *ident);
void ai_set(int unitNo, const char *ident, const char *value);

#endif
