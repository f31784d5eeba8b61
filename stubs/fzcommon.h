/* Helpers shared by the native stand-ins in stubs/ (string conversion, memory handed to managed
 * code, paths, files, INI files, the X display). Not a stand-in itself. */
#ifndef FZCOMMON_H
#define FZCOMMON_H
#include <stddef.h>
#include <stdint.h>

/* One UTF-16 unit, as Mono passes a StringBuilder or a CharSet.Unicode string. */
typedef uint16_t wchar16;

/* Everything is built with -fvisibility=hidden; API marks an entry point Mono looks up. */
#define API __attribute__((visibility("default")))

/* Strings. NULL input counts as "". Results are malloc'd unless said otherwise. */
char *xstrdup(const char *s);
char *xprintf(const char *fmt, ...);
char *u16_to_u8(const wchar16 *s);
wchar16 *u8_to_u16(const char *s);
size_t u16len(const wchar16 *s);
/* Writes s into a caller's UTF-16 buffer of cap units, terminator included. */
void put_u16(wchar16 *dst, size_t cap, const char *s);
/* Writes s into a caller's UTF-8 buffer of cap bytes, terminator included. */
void put_u8(char *dst, size_t cap, const char *s);
int streqi(const char *a, const char *b);

/* Memory below 2 GB (zeroed): the VB wrappers walk returned buffers with 32-bit arithmetic. */
void *low_alloc(size_t n);
void low_free(void *p);

/* Paths. app_dir: folder of the loaded stand-in (bin/), with its trailing '/'. */
const char *app_dir(void);
/* A caller's path as a file name here: '\' becomes '/', and each part that does not exist as
 * written is matched without regard to case, as on the controller. */
char *native_path(const char *p);
int mkdirs(const char *dir);
int copy_file(const char *src, const char *dst);
int remove_tree(const char *path);
int is_dir(const char *path);
int is_file(const char *path);
char *read_file(const char *path, size_t *len);
/* A text file as UTF-8 (UTF-16 files with a byte order mark are converted). */
char *read_text(const char *path);

/* INI files: sections of key=value lines, names compared without regard to case. With
 * escape set, '%', CR and LF in values are written as %25, %0D, %0A (the stand-ins' own files). */
typedef struct ini ini_t;
ini_t *ini_new(void);
ini_t *ini_parse(const char *text, int escape);
ini_t *ini_load(const char *path, int escape);
int ini_save(const ini_t *ini, const char *path, int escape);
void ini_free(ini_t *ini);
const char *ini_get(const ini_t *ini, const char *sec, const char *key);
void ini_set(ini_t *ini, const char *sec, const char *key, const char *val);
/* key NULL removes all keys; header set also removes the section itself. Returns 1 if found. */
int ini_del(ini_t *ini, const char *sec, const char *key, int header);
/* A number no other ini had, taken again at each change of the ini (0 for NULL). */
long ini_stamp(const ini_t *ini);
int ini_has_section(const ini_t *ini, const char *sec);
int ini_count(const ini_t *ini, const char *sec);
const char *ini_key_at(const ini_t *ini, const char *sec, int i, const char **val);
int ini_section_count(const ini_t *ini);
const char *ini_section_at(const ini_t *ini, int i);
/* Copies sections: every section named from (or from + "." + rest) goes to to (+ "." + rest). */
void ini_copy_sections(ini_t *dst, const ini_t *src, const char *from, const char *to);
void ini_del_sections(ini_t *ini, const char *prefix);

/* The X display (opened through libX11 at run time), or NULL when there is none. */
void *x_display(void);
void *x_sym(const char *lib, const char *name);
void screen_size(int *w, int *h);

#endif
