/* Stand-in for the controller's FZ-VBSupport.dll, part 2: the scene model (scene groups, scenes,
 * units with their data, titles, item idents, figures), the processing items, a measurement that
 * judges the units from their data and counts the measurements, the image log counts, the
 * calculation of expressions, and the save and load calls. No image is processed.
 *
 * The model is an INI file: SceneModel.ini in the controller's storage once saved, else the one shipped
 * beside the stand-in (stubs/SceneModel.ini). Sections: [Items] (ident=kind,title),
 * [SceneGroup<g>] (scene group data), [SceneGroup<g>.Scene<s>] (scene data) and
 * [SceneGroup<g>.Scene<s>.Unit<n>] (unit data in data-number order; keys that start with '@'
 * are not data: @item, @title, @figure<n>, @model<n>, @info<kind>). */
#define _GNU_SOURCE
#include "fzcore.h"
#include <ctype.h>
#include <math.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/stat.h>
#include <time.h>

static ini_t *scene_model;
static int cur_group, cur_scene, total_judge, measure_ms;
static long log_count, measure_count;
static char *log_file;
static void __attribute__((constructor)) share_scene(void)
{
    live_share("SceneModel.ini", 'n', &scene_model);
    live_share("sceneGroup", 'i', &cur_group);
    live_share("scene", 'i', &cur_scene);
    live_share("totalJudge", 'i', &total_judge);
    live_share("measureTime", 'i', &measure_ms);
    live_share("imageLogCount", 'l', &log_count);
    live_share("imageLogFile", 's', &log_file);
    live_share("measureCount", 'l', &measure_count);
}
static void scg_save(void);
static void scg_load(const char *from);

void model_reset(void)
{
    ini_free(scene_model);
    scene_model = NULL;
    cur_group = cur_scene = total_judge = measure_ms = 0;
}

ini_t *model(void)
{
    data_root();
    if (!scene_model) {
        char *f = root_file(SAVED "SceneModel.ini");
        if (!is_file(f)) { free(f); f = xprintf("%sSceneModel.ini", app_dir()); }
        scene_model = ini_load(f, 1);
        scg_load(f);
        free(f);
        scg_save();
        /* the controller starts with the start-up scene group of its system data */
        const char *g = ini_get(sysdata(), "Configuration", "initialSceneGroupNo");
        char *sec = xprintf("SceneGroup%d", g ? atoi(g) : 0);
        if (g && ini_has_section(scene_model, sec)) cur_group = atoi(g);
        free(sec);
    }
    return scene_model;
}

int model_save(const char *file)
{
    char *f = data_file(file, SAVED "SceneModel.ini");
    int r = ini_save(model(), f, 1);
    free(f);
    if (!file || !*file) scg_save();
    return r;
}

int model_load(const char *file)
{
    char *f = data_file(file, SAVED "SceneModel.ini");
    int found = is_file(f);
    if (found) { model_reset(); scene_model = ini_load(f, 1); }
    free(f);
    return found ? FZ_OK : FZ_NOTFOUND;
}

int current_scene(void) { return cur_scene; }
int current_group(void) { return cur_group; }

static char *group_sec(int g) { return xprintf("SceneGroup%d", g < 0 ? cur_group : g); }
static char *scene_sec(int s) { return xprintf("SceneGroup%d.Scene%d", cur_group, s < 0 ? cur_scene : s); }

/* The unit's section, or NULL when the scene holds no such unit. */
static char *unit_sec(int s, int u)
{
    char *sec = xprintf("SceneGroup%d.Scene%d.Unit%d", cur_group, s < 0 ? cur_scene : s, u);
    if (u < 0 || !ini_has_section(model(), sec)) { free(sec); return NULL; }
    return sec;
}

int unit_count(int s)
{
    int n = 0;
    for (char *sec; (sec = unit_sec(s, n)); n++) free(sec);
    return n;
}

static const char *unit_get(int s, int u, const char *key)
{
    char *sec = unit_sec(s, u);
    const char *v = sec ? ini_get(model(), sec, key) : NULL;
    free(sec);
    return v;
}

const char *unit_item(int s, int u) { return unit_get(s, u, "@item"); }
const char *unit_title(int s, int u) { return unit_get(s, u, "@title"); }
int unit_disabled(int s, int u) { const char *v = unit_get(s, u, "@info20"); return v && atoi(v) != 0; }

/* The key of data number no: data keys in file order, '@' keys left out. */
static const char *datum_key(const char *sec, int no)
{
    const char *k;
    for (int i = 0, n = 0; (k = ini_key_at(model(), sec, i, NULL)); i++)
        if (k[0] != '@' && n++ == no) return k;
    return NULL;
}

static int is_number(const char *v, double *d)
{
    char *end;
    if (!v || !*v) return 0;
    double x = strtod(v, &end);
    while (isspace((unsigned char)*end)) end++;
    if (*end) return 0;
    if (d) *d = x;
    return 1;
}

/* ---- scene and scene group data ---- */

API int SetSceneData2(int sceneNo, const char *ident, const char *data)
{
    GUARD;
    char *sec = scene_sec(sceneNo);
    int ok = ini_has_section(model(), sec), r;
    if (ok && scene_macro_set(model(), sec, ident, data, &r)) { free(sec); return r; }
    if (ok) ini_set(model(), sec, ident ? ident : "", data);
    free(sec);
    return ok ? FZ_OK : FZ_NOTFOUND;
}

/* An element of a scene array variable, NAME(i,j,...): each index a number or a scene datum
 * (written with or without "SC."); the element is kept as the datum NAME(i,j,...). */
static const char *scene_array_get(const char *sec, const char *ident)
{
    const char *open = ident ? strchr(ident, '(') : NULL;
    if (!open || ident[strlen(ident) - 1] != ')') return NULL;
    char key[512], arg[256];
    int n = snprintf(key, sizeof key, "%.*s(", (int)(open - ident), ident);
    for (const char *p = open + 1; *p && n < (int)sizeof key - 16; ) {
        size_t len = strcspn(p, ",)");
        const char *a = p, *e = p + len;
        while (a < e && isspace((unsigned char)*a)) a++;
        while (e > a && isspace((unsigned char)e[-1])) e--;
        snprintf(arg, sizeof arg, "%.*s", (int)(e - a), a);
        const char *name = strncasecmp(arg, "SC.", 3) == 0 ? arg + 3 : arg;
        double d;
        const char *v = is_number(arg, &d) ? arg : ini_get(model(), sec, name);
        if (!v || !is_number(v, &d)) return NULL;
        n += snprintf(key + n, sizeof key - n, "%s%d", p == open + 1 ? "" : ",", (int)d);
        p += len;
        if (*p == ',') p++; else break;
    }
    snprintf(key + n, sizeof key - n, ")");
    return ini_get(model(), sec, key);
}

API int _GetSceneData2_0(int sceneNo, const char *ident, void **commData)
{
    GUARD;
    char *sec = scene_sec(sceneNo), *list = scene_macro_get(model(), sec, ident);
    const char *v = list ? list : ini_get(model(), sec, ident);
    int r = give_u16(v ? v : scene_array_get(sec, ident), commData);
    free(list);
    free(sec);
    return r;
}

API int _GetSceneData2_1(void *commData) { free(commData); return FZ_OK; }

API int SetSceneGroupData(int sceneGroupNo, const char *ident, const char *data)
{
    GUARD;
    char *sec = group_sec(sceneGroupNo);
    int ok = ini_has_section(model(), sec);
    if (ok) ini_set(model(), sec, ident ? ident : "", data);
    free(sec);
    return ok ? FZ_OK : FZ_NOTFOUND;
}

API int _GetSceneGroupData0(int sceneGroupNo, const char *ident, void **commData)
{
    GUARD;
    char *sec = group_sec(sceneGroupNo);
    int r = give_u16(ini_get(model(), sec, ident), commData);
    free(sec);
    return r;
}

API int _GetSceneGroupData1(void *commData) { free(commData); return FZ_OK; }

/* Scene numbers, titles, changes (for the shell's base form). */
API int GetSceneNo(void) { GUARD; model(); return cur_scene; }
API int GetSceneGroupNo(void) { GUARD; model(); return cur_group; }

API int GetSceneCount(void)
{
    GUARD;
    int n = 0;
    for (char *sec; ini_has_section(model(), sec = scene_sec(n)); n++) free(sec);
    return n;
}

API int GetSceneGroupCount(void)
{
    GUARD;
    int n = 0;
    for (char *sec; ini_has_section(model(), sec = group_sec(n)); n++) free(sec);
    return n;
}

API int ChangeScene(int sceneNo)
{
    GUARD;
    char *sec = scene_sec(sceneNo);
    int ok = sceneNo >= 0 && ini_has_section(model(), sec);
    if (ok) cur_scene = sceneNo;
    free(sec);
    return ok ? FZ_OK : FZ_NOTFOUND;
}

API int ChangeSceneGroup(int sceneGroupNo)
{
    GUARD;
    char *sec = group_sec(sceneGroupNo);
    int ok = sceneGroupNo >= 0 && ini_has_section(model(), sec);
    if (ok) { cur_group = sceneGroupNo; cur_scene = 0; }
    free(sec);
    return ok ? FZ_OK : FZ_NOTFOUND;
}

API int GetSceneTitle(int sceneNo, wchar16 *title)
{
    GUARD;
    char *sec = scene_sec(sceneNo);
    const char *v = ini_get(model(), sec, "title");
    put_u16(title, 1024, v);
    free(sec);
    return v ? FZ_OK : FZ_NOTFOUND;
}

API int GetSceneGroupTitle(int sceneGroupNo, wchar16 *title)
{
    GUARD;
    char *sec = group_sec(sceneGroupNo);
    const char *v = ini_get(model(), sec, "title");
    put_u16(title, 1024, v);
    free(sec);
    return v ? FZ_OK : FZ_NOTFOUND;
}

/* ---- processing items ---- */

static const char *item_at(int no, const char **kind_title)
{
    return ini_key_at(model(), "Items", no, kind_title);
}

static const char *item_title(const char *kind_title)
{
    const char *comma = strchr(kind_title ? kind_title : "", ',');
    return comma ? comma + 1 : "";
}

API int GetItemCount(void) { GUARD; return ini_count(model(), "Items"); }

API int GetItemInfo(int itemNo, int kind)
{
    GUARD;
    const char *v;
    if (!item_at(itemNo, &v)) return FZ_ERROR;
    return kind == 0 ? atoi(v) : 0;
}

API int GetItemTitle(int itemNo, wchar16 *itemTitle)
{
    GUARD;
    const char *v, *k = item_at(itemNo, &v);
    put_u16(itemTitle, 256, k ? item_title(v) : "");
    return k ? FZ_OK : FZ_NOTFOUND;
}

API int GetItemIdent(int itemNo, wchar16 *itemIdent)
{
    GUARD;
    const char *k = item_at(itemNo, NULL);
    put_u16(itemIdent, 256, k);
    return k ? FZ_OK : FZ_NOTFOUND;
}

/* Writes s as UTF-16 with its terminator at *o and moves *o past it. */
static void put_rec(char **o, const char *s)
{
    wchar16 *w = u8_to_u16(s);
    size_t n = (u16len(w) + 1) * sizeof(wchar16);
    memcpy(*o, w, n);
    *o += n;
    free(w);
}

static size_t rec_size(const char *s)
{
    wchar16 *w = u8_to_u16(s);
    size_t n = (u16len(w) + 1) * sizeof(wchar16);
    free(w);
    return n;
}

/* Work table of items from itemNo on: a 4-byte kind, then the ident and the title. */
static int fill_items(int itemNo, char *o)
{
    int n = 0;
    const char *v, *k;
    for (int i = itemNo < 0 ? 0 : itemNo; (k = item_at(i, &v)); i++, n++) {
        int kind = atoi(v);
        memcpy(o, &kind, 4);
        o += 4;
        put_rec(&o, k);
        put_rec(&o, item_title(v));
    }
    return n;
}

API int GetItemList0(int itemNo, int *totalItemCount, int *itemCount, void **data)
{
    GUARD;
    size_t size = 16;
    const char *v, *k;
    for (int i = 0; (k = item_at(i, &v)); i++) size += 4 + rec_size(k) + rec_size(item_title(v));
    *data = low_alloc(size);
    *totalItemCount = ini_count(model(), "Items") - (itemNo > 0 ? itemNo : 0);
    *itemCount = fill_items(itemNo, *data);
    return FZ_OK;
}

API int GetItemList1(int itemNo, int *itemCount, void *data)
{
    GUARD;
    *itemCount = data ? fill_items(itemNo, data) : 0;
    return FZ_OK;
}

API int GetItemList2(void *data) { low_free(data); return FZ_OK; }

/* ---- units ---- */

API int GetUnitCount(void) { GUARD; return unit_count(-1); }
API int GetUnitCount2(int sceneNo) { GUARD; return unit_count(sceneNo); }

static int unit_text(int s, int u, const char *key, wchar16 *out, size_t cap)
{
    const char *v = unit_get(s, u, key);
    put_u16(out, cap, v);
    return v ? FZ_OK : FZ_NOTFOUND;
}

API int GetUnitTitle(int unitNo, wchar16 *title) { GUARD; return unit_text(-1, unitNo, "@title", title, 1024); }
API int GetUnitTitle2(int sceneNo, int unitNo, wchar16 *title) { GUARD; return unit_text(sceneNo, unitNo, "@title", title, 1024); }
API int GetUnitItemIdent(int unitNo, wchar16 *ident) { GUARD; return unit_text(-1, unitNo, "@item", ident, 256); }
API int GetUnitItemIdent2(int sceneNo, int unitNo, wchar16 *ident) { GUARD; return unit_text(sceneNo, unitNo, "@item", ident, 256); }

API int SetUnitTitle(int unitNo, const char *title)
{
    GUARD;
    char *sec = unit_sec(-1, unitNo);
    if (sec) ini_set(model(), sec, "@title", title);
    free(sec);
    return sec ? FZ_OK : FZ_NOTFOUND;
}

/* The count of numbered entries (figures, models): the highest number kept + 1. */
static int count_keys(const char *sec, const char *prefix)
{
    const char *k;
    int n = 0;
    size_t p = strlen(prefix);
    for (int i = 0; (k = ini_key_at(model(), sec, i, NULL)); i++)
        if (strncasecmp(k, prefix, p) == 0 && isdigit((unsigned char)k[p]) && atoi(k + p) >= n) n = atoi(k + p) + 1;
    return n;
}

/* @info<kind> when the data file gives it; else the item kind (0), the figure count (4), the
 * model count (5) and the data count (1 to 3: the unit's data and the number the next datum it is
 * given takes, which reads as not found till then); 0 for the rest. */
static int unit_info(int s, int u, int kind)
{
    char *sec = unit_sec(s, u);
    if (!sec) return FZ_ERROR;
    char *key = xprintf("@info%d", kind);
    const char *v = ini_get(model(), sec, key);
    int r = 0;
    if (v) r = atoi(v);
    else if (kind == 0) { const char *it = ini_get(model(), "Items", ini_get(model(), sec, "@item")); r = it ? atoi(it) : 0; }
    else if (kind == 4) r = count_keys(sec, "@figure");
    else if (kind == 5) r = count_keys(sec, "@model");
    else if (kind >= 1 && kind <= 3) { while (datum_key(sec, r)) r++; r++; }
    free(key);
    free(sec);
    return r;
}

API int GetUnitInfo(int unitNo, int kind) { GUARD; return unit_info(-1, unitNo, kind); }
API int GetUnitInfo2(int sceneNo, int unitNo, int kind) { GUARD; return unit_info(sceneNo, unitNo, kind); }

/* The licence check of the processing items is always refused. */
static int is_licence(const char *ident) { return streqi(ident, "checkLicense"); }

/* Camera information (_gain<N>, _partial<N>, ...) that the unit does not hold itself: the key
 * of the model's [Camera] section without the camera number (all cameras are of that kind). */
static const char *camera_info(const char *ident)
{
    size_t n = strlen(ident);
    while (n > 1 && isdigit((unsigned char)ident[n - 1])) n--;
    char *k = strndup(ident, n);
    const char *v = ini_get(model(), "Camera", k);
    free(k);
    return v;
}

/* What a unit of the item holds from the start ([Item.<ident>]), for a key it has not set itself. */
static const char *item_default(const char *sec, const char *key)
{
    char *s = xprintf("Item.%s", ini_get(model(), sec, "@item"));
    const char *v = ini_get(model(), s, key);
    free(s);
    return v;
}

/* The figure's integers (at most cap) into v; their count. */
static int figure_ints(const char *sec, int figureNo, int *v, int cap)
{
    char *key = xprintf("@figure%d", figureNo), *end;
    const char *p = ini_get(model(), sec, key);
    int n = 0;
    for (; p && *p && n < cap; n++, p = end + (*end == ',')) v[n] = (int)strtol(p, &end, 10);
    free(key);
    return n;
}

/* The model dialogs' units (their item's @models: the count of models, five an index): model n is
 * registered while the unit's figure n holds a figure. Datum 10001 marks each model ('1'
 * registered), modelNum counts each index's; detectionPosX/Y (of model targetDetNo) and standardX/Y
 * (of model operateModelNo) are the middle of the model's first figure. */
static const char *model_datum(const char *sec, int no, const char *ident)
{
    static char buf[4096];
    const char *m = item_default(sec, "@models"), *sel = NULL;
    int models = m ? atoi(m) : 0, v[4096], n = 0;
    if (!models) return NULL;
    if (ident ? streqi(ident, "modelNum") : no == 10001) {
        for (int per = ident ? 5 : 1; n * per < models && n < (int)sizeof buf - 1; n++) {
            buf[n] = '0';
            for (int k = 0; k < per; k++) buf[n] += figure_ints(sec, n * per + k, v, 1) && v[0] >> 16;
        }
        buf[n] = 0;
        return buf;
    }
    if (ident && (streqi(ident, "detectionPosX") || streqi(ident, "detectionPosY"))) sel = "targetDetNo";
    if (ident && (streqi(ident, "standardX") || streqi(ident, "standardY"))) sel = "operateModelNo";
    if (!sel) return NULL;
    const char *t = ini_get(model(), sec, sel);
    n = figure_ints(sec, t ? atoi(t) : 0, v, 4096);
    /* a box's two corners, a polygon's points (after their count), else the figure's centre */
    int kind = n > 2 ? v[1] & 0xFFFF : 0, y = toupper((unsigned char)ident[strlen(ident) - 1]) == 'Y';
    int first = kind == 512 ? 3 : 2, points = kind == 512 ? v[2] : kind == 8 ? 2 : 1;
    double lo = 0, hi = 0;
    for (int i = 0; i < points && first + 2 * i + y < n; i++) {
        double c = v[first + 2 * i + y];
        if (!i || c < lo) lo = c;
        if (!i || c > hi) hi = c;
    }
    snprintf(buf, sizeof buf, "%g", (lo + hi) / 2);
    return buf;
}

/* Finds the value of a datum by number (ident NULL) or by ident. */
static int unit_datum(int u, int no, const char *ident, const char **value)
{
    *value = NULL;
    if (ident && is_licence(ident)) { *value = unit_count(-1) > u && u >= 0 ? "0" : NULL; return *value ? FZ_OK : FZ_NOTFOUND; }
    char *sec = unit_sec(-1, u);
    if (!sec) return FZ_NOTFOUND;
    if ((ident && (*value = ai_datum(u, ident))) || (*value = model_datum(sec, no, ident))) { free(sec); return FZ_OK; }
    const char *key = ident ? ident : datum_key(sec, no);
    if (key && key[0] != '@') *value = ini_get(model(), sec, key);
    if (!*value && ident && ident[0] != '@') *value = item_default(sec, ident);
    if (!*value && ident && ident[0] == '_') *value = camera_info(ident);
    free(sec);
    return *value ? FZ_OK : FZ_NOTFOUND;
}

/* Entry to of the result display becomes a copy of entry from: ident<N>, title<N>, its settings
 * <N>.<name> and its figure (N + 1) * 1000. */
static void display_copy(const char *sec, int from, int to)
{
    const char *k, *v;
    char *pre = xprintf("%d.", from), *fig = xprintf("@figure%d", (from + 1) * 1000);
    for (int i = 0, m, len; (k = ini_key_at(model(), sec, i, &v)); i++) {
        char *key = NULL, *copy = xstrdup(v);
        if (strncmp(k, pre, strlen(pre)) == 0) key = xprintf("%d.%s", to, k + strlen(pre));
        else if ((sscanf(k, "ident%d%n", &m, &len) == 1 || sscanf(k, "title%d%n", &m, &len) == 1) && m == from && !k[len])
            key = xprintf("%.5s%d", k, to);
        else if (strcmp(k, fig) == 0) key = xprintf("@figure%d", (to + 1) * 1000);
        if (key) ini_set(model(), sec, key, copy);
        free(key);
        free(copy);
    }
    free(pre);
    free(fig);
}

/* The result display's entry commands: assign<N> makes entry N (ident<N>) of the display kind
 * named, delete<N> empties it (ident<N> and title<N>), copy (from * 10000 + to) copies an entry. */
static int display_command(const char *sec, const char *ident, const char *value)
{
    int n;
    const char *item = ini_get(model(), sec, "@item");
    if (!item || !streqi(item, "ResultDisplay")) return 0;
    if (streqi(ident, "copy")) { display_copy(sec, atoi(value) / 10000, atoi(value) % 10000); return 1; }
    if (sscanf(ident, "assign%d", &n) != 1 && sscanf(ident, "delete%d", &n) != 1) return 0;
    char *key = xprintf("ident%d", n), *title = xprintf("title%d", n);
    ini_set(model(), sec, key, ident[0] == 'a' ? value : "");
    if (ident[0] == 'd' && ini_get(model(), sec, title)) ini_set(model(), sec, title, "");
    free(key);
    free(title);
    return 1;
}

static int set_datum(int u, int no, const char *ident, const char *value)
{
    if (ident && is_licence(ident)) return FZ_ERROR;
    char *sec = unit_sec(-1, u);
    if (!sec) return FZ_NOTFOUND;
    const char *key = ident ? ident : datum_key(sec, no);
    int r = key && key[0] != '@' ? FZ_OK : FZ_NOTFOUND;
    /* a datum set by number to no value (NaN): the unit holds neither it nor the data given after it */
    if (r == FZ_OK && !ident && !value) while ((key = datum_key(sec, no))) ini_del(model(), sec, key, 0);
    else if (r == FZ_OK && !(ident && display_command(sec, ident, value))) ini_set(model(), sec, key, value);
    free(sec);
    if (r == FZ_OK && ident) ai_set(u, ident, value);
    return r;
}

static int set_number(int u, int no, const char *ident, double v)
{
    char *s = xprintf("%.15g", v);
    int r = set_datum(u, no, ident, isnan(v) && !ident ? NULL : s);
    free(s);
    return r;
}

static int get_number(int u, int no, const char *ident, double *data)
{
    const char *v;
    int r = unit_datum(u, no, ident, &v);
    if (r != FZ_OK) return r;
    return is_number(v, data) ? FZ_OK : FZ_ERROR;
}

API int SetUnitDataN(int unitNo, int dataNo, double data) { GUARD; return set_number(unitNo, dataNo, NULL, data); }
API int SetUnitDataN2_2(int unitNo, const char *ident, double data) { GUARD; return set_number(unitNo, 0, ident ? ident : "", data); }
API int SetUnitDataS(int unitNo, int dataNo, const char *data) { GUARD; return set_datum(unitNo, dataNo, NULL, data); }
API int SetUnitDataS2_2(int unitNo, const char *ident, const char *data) { GUARD; return set_datum(unitNo, 0, ident ? ident : "", data); }
API int GetUnitDataN(int unitNo, int dataNo, double *data) { GUARD; return get_number(unitNo, dataNo, NULL, data); }
API int GetUnitDataN2_2(int unitNo, const char *ident, double *data) { GUARD; return get_number(unitNo, 0, ident ? ident : "", data); }

API int GetUnitDataS(int unitNo, int dataNo, wchar16 *data)
{
    GUARD;
    const char *v;
    int r = unit_datum(unitNo, dataNo, NULL, &v);
    put_u16(data, 256, v);
    return r;
}

API int GetUnitDataS2(int unitNo, const char *ident, wchar16 *data)
{
    GUARD;
    const char *v;
    int r = unit_datum(unitNo, 0, ident ? ident : "", &v);
    put_u16(data, 256, v);
    return r;
}

API int _GetUnitDataS_0(int unitNo, int dataNo, void **commData)
{
    GUARD;
    const char *v;
    unit_datum(unitNo, dataNo, NULL, &v);
    return give_u16(v, commData);
}

API int _GetUnitDataS2_2_0(int unitNo, const char *ident, void **commData)
{
    GUARD;
    const char *v;
    unit_datum(unitNo, 0, ident ? ident : "", &v);
    return give_u16(v, commData);
}

API int _GetUnitDataS_1(void *commData) { free(commData); return FZ_OK; }
API int _GetUnitDataS2_2_1(void *commData) { free(commData); return FZ_OK; }

/* Unit list of a scene for the unit combo box: title, ident, a 16-bit flag word (0x100 when
 * the unit is disabled). */
static int fill_units(int s, int from, char *o)
{
    int n = 0;
    for (int u = from; u < unit_count(s); u++, n++) {
        put_rec(&o, unit_title(s, u));
        put_rec(&o, unit_item(s, u));
        short flags = unit_disabled(s, u) ? 0x100 : 0;
        memcpy(o, &flags, 2);
        o += 2;
    }
    return n;
}

API int GetUnitTitleAndItemIdentEx0(int sceneNo, int *totalUnitCount, int *unitCount, void **data)
{
    GUARD;
    size_t size = 16;
    int n = unit_count(sceneNo);
    for (int u = 0; u < n; u++) size += rec_size(unit_title(sceneNo, u)) + rec_size(unit_item(sceneNo, u)) + 2;
    *data = low_alloc(size);
    *totalUnitCount = n;
    *unitCount = fill_units(sceneNo, 0, *data);
    return FZ_OK;
}

API int GetUnitTitleAndItemIdentEx1(int sceneNo, int unitNo, int *unitCount, void *data)
{
    GUARD;
    *unitCount = data ? fill_units(sceneNo, unitNo, data) : 0;
    return FZ_OK;
}

API int GetUnitTitleAndItemIdentEx2(void *data) { low_free(data); return FZ_OK; }

/* ---- figures and models: @figure<n> = comma-separated integers ---- */

#define FIGURE_INTS 65536
#define UNSET 0x7A5A3C1E

API void *SetUnitFigure0(int *commDataOffset)
{
    int *buf = low_alloc(FIGURE_INTS * sizeof(int));
    for (int i = 0; buf && i < FIGURE_INTS; i++) buf[i] = UNSET;
    *commDataOffset = 0;
    return buf;
}

static char *ints_text(const int *v, int n)
{
    size_t cap = (size_t)n * 12 + 1, len = 0;
    char *s = malloc(cap);
    s[0] = 0;
    for (int i = 0; i < n; i++) len += snprintf(s + len, cap - len, i ? ",%d" : "%d", v[i]);
    return s;
}

/* The caller copied its figure into the buffer; its length is where the untouched part starts. */
API int SetUnitFigure1(int unitNo, int figureNo, void *commData, int commDataOffset)
{
    GUARD;
    (void)commDataOffset;
    int *buf = commData, n = FIGURE_INTS;
    while (n > 0 && buf && buf[n - 1] == UNSET) n--;
    char *sec = unit_sec(-1, unitNo);
    if (sec && buf) {
        char *key = xprintf("@figure%d", figureNo), *text = ints_text(buf, n);
        /* an empty figure list ({4}: its size alone) clears the figure */
        if (n == 1 && buf[0] == 4) ini_del(model(), sec, key, 0);
        else ini_set(model(), sec, key, text);
        free(key);
        free(text);
    }
    low_free(commData);
    int r = sec && buf ? FZ_OK : FZ_NOTFOUND;
    free(sec);
    return r;
}

/* The kinds of figure (FIG_TYPE bits) the unit's figure takes, as [FigureKinds] gives them for
 * its item: <item>.<figure>, else <item> (every figure); 0 when not given. */
static int figure_kinds(int u, int figureNo)
{
    const char *item = unit_item(-1, u);
    char *key = xprintf("%s.%d", item, figureNo);
    const char *v = item ? ini_get(model(), "FigureKinds", key) : NULL;
    if (!v && item) v = ini_get(model(), "FigureKinds", item);
    free(key);
    return v ? atoi(v) : 0;
}

/* The type answered is the figure's kinds; the figure itself follows a leading copy of it. A
 * figure the item takes (its kinds given) that holds none is an empty figure list ({4}). */
API int GetUnitFigure0(int unitNo, int figureNo, int *type, int *figureSize, void **commData)
{
    GUARD;
    char *key = xprintf("@figure%d", figureNo);
    const char *v = unit_get(-1, unitNo, key);
    free(key);
    *type = figure_kinds(unitNo, figureNo);
    *figureSize = 0;
    *commData = NULL;
    if (!v && *type) v = "4";
    if (!v) return FZ_NOTFOUND;
    int n = *v ? 1 : 0;
    for (const char *c = v; *c; c++) n += *c == ',';
    int *buf = low_alloc((n + 1) * sizeof(int));
    char *end;
    for (int i = 0; i < n; i++, v = end + (*end == ',')) buf[i + 1] = (int)strtol(v, &end, 10);
    buf[0] = *type;
    *figureSize = n * (int)sizeof(int);
    *commData = buf;
    return FZ_OK;
}

API int GetUnitFigure1(void *commData) { low_free(commData); return FZ_OK; }

static int copy_entry(int srcScene, int srcUnit, const char *what, int srcNo, int destUnit, int destNo)
{
    char *from = xprintf("%s%d", what, srcNo), *to = xprintf("%s%d", what, destNo);
    const char *v = unit_get(srcScene, srcUnit, from);
    char *sec = unit_sec(-1, destUnit);
    int r = v && sec ? FZ_OK : FZ_NOTFOUND;
    if (r == FZ_OK) { char *copy = xstrdup(v); ini_set(model(), sec, to, copy); free(copy); }
    free(from);
    free(to);
    free(sec);
    return r;
}

API int CopyUnitFigure(int srcSceneNo, int srcUnitNo, int srcFigureNo, int destUnitNo, int destFigureNo)
{
    GUARD;
    return copy_entry(srcSceneNo, srcUnitNo, "@figure", srcFigureNo, destUnitNo, destFigureNo);
}

API int CopyUnitModel(int srcSceneNo, int srcUnitNo, int srcModelNo, int destUnitNo, int destModelNo)
{
    GUARD;
    return copy_entry(srcSceneNo, srcUnitNo, "@model", srcModelNo, destUnitNo, destModelNo);
}

/* ---- measurement: no image processing; the judges come from the units' data ---- */

/* A unit is NG (-1) when one of its numbers X lies above upperX or below lowerX (data of the
 * same unit), OK (1) otherwise; a disabled unit stays unmeasured (0). The judge goes to JG. */
static int measure_unit(int u)
{
    char *sec = unit_sec(-1, u);
    if (!sec) return 0;
    int judge = unit_disabled(-1, u) ? 0 : 1;
    const char *k, *v;
    for (int i = 0; judge && (k = ini_key_at(model(), sec, i, &v)); i++) {
        double x, limit;
        if (k[0] == '@' || !is_number(v, &x)) continue;
        char *up = xprintf("upper%s", k), *low = xprintf("lower%s", k);
        if (is_number(ini_get(model(), sec, up), &limit) && x > limit) judge = -1;
        if (is_number(ini_get(model(), sec, low), &limit) && x < limit) judge = -1;
        free(up);
        free(low);
    }
    char *j = xprintf("%d", judge);
    ini_set(model(), sec, "JG", j);
    free(j);
    free(sec);
    return judge;
}

static void count_up(const char *ident)
{
    char *sec = scene_sec(-1);
    const char *v = ini_get(model(), sec, ident);
    char *n = xprintf("%ld", (v ? atol(v) : 0) + 1);
    ini_set(model(), sec, ident, n);
    free(n);
    free(sec);
}

static double clock_ms(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return ts.tv_sec * 1000.0 + ts.tv_nsec / 1e6;
}

/* Measures every unit of the current scene (on the image file file, or NULL the camera's); counts
 * TOTAL_COUNT&, OK_COUNT& and NG_COUNT& in the scene data, and adds to the image log when image
 * logging is on. */
int scene_measure(const char *file)
{
    double start = clock_ms();
    int measured = 0, judge = 1;
    for (int u = 0; u < unit_count(-1); u++) {
        int j = measure_unit(u);
        if (j != 0) measured++;
        if (j == -1) judge = -1;
    }
    total_judge = measured ? judge : 0;
    count_up("TOTAL_COUNT&");
    count_up(total_judge == -1 ? "NG_COUNT&" : "OK_COUNT&");
    const char *logging = ini_get(sysdata(), "Logging", "imageLogging");
    if (logging && atoi(logging) != 0) image_log_add(file);
    measure_ms = (int)(clock_ms() - start + 0.5);
    measure_count++;
    return FZ_OK;
}

/* Unit -1 measures the whole scene. */
API int MeasureProc(int unitNo)
{
    GUARD;
    if (unitNo < 0) return scene_measure(NULL);
    if (unitNo >= unit_count(-1)) return FZ_NOTFOUND;
    measure_unit(unitNo);
    return FZ_OK;
}

API int Measure(void) { GUARD; return scene_measure(NULL); }

API int MeasureFile(const char *fileName)
{
    GUARD;
    char *f = data_file(fileName, "");
    int r = scene_measure(f);
    free(f);
    return r;
}

/* No output device: the results stay where they are. */
API int MeasureOut(int unitNo) { GUARD; return unitNo < unit_count(-1) ? FZ_OK : FZ_NOTFOUND; }

API int ClearMeasureData(void)
{
    GUARD;
    for (int u = 0; u < unit_count(-1); u++) set_datum(u, 0, "JG", "0");
    total_judge = measure_ms = 0;
    return FZ_OK;
}

/* ---- clearing and resetting the settings ---- */

/* A cleared scene or scene group stays, empty (no title, units or data). */
API int ClearScene(int sceneNo)
{
    GUARD;
    char *sec = scene_sec(sceneNo);
    ini_del_sections(model(), sec);
    ini_set(model(), sec, "title", "");
    free(sec);
    return FZ_OK;
}

API int ClearSceneGroup(int sceneGroupNo)
{
    GUARD;
    char *sec = group_sec(sceneGroupNo);
    ini_del_sections(model(), sec);
    ini_set(model(), sec, "title", "");
    free(sec);
    return FZ_OK;
}

/* The settings go back to the ones shipped beside the stand-in (scene model and factory system
 * data); the saved settings and scene group files go too (an initialised controller). */
API int ClearSettingData(void)
{
    GUARD;
    char *dir = fz_path(2);
    for (int g = 0, n = GetSceneGroupCount();; g++) {
        char *f = xprintf("%sSceneGroup%d.scg", dir, g);
        int gone = remove(f) == 0;
        free(f);
        if (!gone && g >= n) break;
    }
    free(dir);
    model_reset();
    const char *saved[] = {SAVED "SceneModel.ini", SAVED "SystemData.ini"};
    for (int i = 0; i < 2; i++) { char *s = root_file(saved[i]); remove(s); free(s); }
    char *factory = xprintf("%sSystemData.ini", app_dir());
    if (LoadSystemData(factory) != FZ_OK) ini_del_sections(sysdata(), "");
    free(factory);
    model();
    return FZ_OK;
}


/* A restart of the controller: the saved settings (or the factory ones) are read again. */
API int SystemReset(void)
{
    GUARD;
    model_reset();
    security_reset();
    if (LoadSystemData("") != FZ_OK) {
        char *factory = xprintf("%sSystemData.ini", app_dir());
        LoadSystemData(factory);
        free(factory);
    }
    return FZ_OK;
}

/* Kept where GetUnitInfo(unit, 20) and the unit lists report it. */
API int DisableUnit(int unitNo, int disabled)
{
    GUARD;
    char *sec = unit_sec(-1, unitNo);
    if (!sec) return FZ_NOTFOUND;
    ini_set(model(), sec, "@info20", disabled ? "1" : "0");
    free(sec);
    return FZ_OK;
}

API int GetUnitJudge(int unitNo)
{
    GUARD;
    const char *v;
    return unit_datum(unitNo, 0, "JG", &v) == FZ_OK ? atoi(v) : 0;
}

API int GetTotalJudge(void) { GUARD; return total_judge; }
/* The measurements since power-on, by every program: a program sees in it that another measured. */
API int GetMeasureCount(void) { GUARD; return (int)measure_count; }
API int GetMeasureTime(void) { GUARD; return measure_ms; }

/* ---- image log: counts, and the image file each logged measurement measured (no camera image) ---- */

/* The logged images' files, newest first, one a line (an empty one the camera's), as many as the
 * log keeps; a logged image measured again is not logged anew. */
static char *log_files;
static int remeasure;
static void __attribute__((constructor)) share_image_log(void) { live_share("imageLogFiles", 's', &log_files); }

long image_log_count(void) { return log_count; }

/* The most images the log keeps (Logging/imageLogMaxCount, else 1000). */
static int log_max(void)
{
    const char *max = ini_get(sysdata(), "Logging", "imageLogMaxCount");
    return max ? atoi(max) : 1000;
}

/* The file of logged image no (0 the newest), malloc'd; NULL for none or the camera's. */
char *image_log_file(int no)
{
    const char *p = no >= 0 && no < log_count ? log_files : NULL;
    while (p && no-- > 0) if ((p = strchr(p, '\n'))) p++;
    size_t n = p ? strcspn(p, "\n") : 0;
    return n ? strndup(p, n) : NULL;
}

/* A measurement of the camera's image logs no image (there is none): the last logged image stays
 * the image file last measured. */
void image_log_add(const char *file)
{
    if (remeasure) return;
    log_count++;
    char *files = xprintf("%s\n%s", file ? file : "", log_files ? log_files : ""), *end = files;
    for (int n = log_max(); end && n > 0; n--) if ((end = strchr(end, '\n'))) end++;
    if (end) *end = 0;
    free(log_files);
    log_files = files;
    if (!file) return;
    free(log_file);
    log_file = xstrdup(file);
}

/* Kind 0: the most images the log keeps (Logging/imageLogMaxCount, else 1000); 1: the count. */
API int GetImageLogInfo(int kind)
{
    GUARD;
    if (kind == 1) return (int)log_count;
    return kind == 0 ? log_max() : 0;
}

API int ClearImageLogCount(void) { GUARD; log_count = 0; return FZ_OK; }

/* The image log belongs to the data root: a new root starts with none. */
void image_log_reset(void)
{
    log_count = 0;
    free(log_file);
    free(log_files);
    log_file = log_files = NULL;
}

API int GetImageLogFile(wchar16 *fileName, int maxLength)
{
    GUARD;
    put_u16(fileName, maxLength > 0 ? (size_t)maxLength : 1, log_file);
    return log_file && *log_file ? FZ_OK : FZ_NOTFOUND;
}

/* Measures the current scene again on logged image imageNo (0 the newest). */
API int MeasureLogImage(int imageNo)
{
    GUARD;
    if (imageNo < 0 || imageNo >= log_count || imageNo >= log_max()) return FZ_NOTFOUND;
    char *f = image_log_file(imageNo);
    remeasure = 1;
    int r = scene_measure(f);
    remeasure = 0;
    free(f);
    return r;
}

API int GetImageCountM(int preImageNo) { GUARD; (void)preImageNo; return (int)log_count; }

/* Writes the last logged image to the file. */
API int ImageLogging(const char *fileName)
{
    GUARD;
    if (!log_file || !*log_file) return FZ_NOTFOUND;
    char *f = data_file(fileName, "");
    int r = copy_file(log_file, f) == 0 ? FZ_OK : FZ_ERROR;
    free(f);
    return r;
}

/* No camera: no unit holds an image. */
API int GetImageFormat(int unitNo, int measureImageNo) { (void)unitNo; (void)measureImageNo; return -1; }

API int GetImageSize2(int unitNo, int measureImageNo, int *sizeX, int *sizeY)
{
    (void)unitNo; (void)measureImageNo;
    *sizeX = *sizeY = 0;
    return FZ_NOTFOUND;
}

API int GetHistgram0(int unitNo, int imageNo, int channel, int sx, int sy, int ex, int ey, int *histgramSize, void **ptrHistgram)
{
    (void)unitNo; (void)imageNo; (void)channel; (void)sx; (void)sy; (void)ex; (void)ey;
    *histgramSize = 0;
    *ptrHistgram = NULL;
    return FZ_NOTFOUND;
}

API int GetHistgram1(void *ptrHistgram) { low_free(ptrHistgram); return FZ_OK; }

API int GetDensityProfile0(int unitNo, int imageNo, int channel, int sx, int sy, int ex, int ey, int *profileSize, void **ptrProfile)
{
    return GetHistgram0(unitNo, imageNo, channel, sx, sy, ex, ey, profileSize, ptrProfile);
}

API int GetDensityProfile1(void *ptrProfile) { low_free(ptrProfile); return FZ_OK; }

/* ---- expressions: numbers, + - * / ^, parentheses, SIN() COS() ATAN(,) (degrees), AND(,),
 * and unit data U<unit>.<ident> of the current scene ---- */

typedef struct { const char *p; int error; } parser;

static double expr(parser *ps);

static void skip(parser *ps) { while (isspace((unsigned char)*ps->p)) ps->p++; }

static int accept(parser *ps, char c)
{
    skip(ps);
    if (*ps->p != c) return 0;
    ps->p++;
    return 1;
}

static double primary(parser *ps)
{
    skip(ps);
    const char *p = ps->p;
    if (accept(ps, '(')) { double v = expr(ps); if (!accept(ps, ')')) ps->error = 1; return v; }
    if (isdigit((unsigned char)*p) || *p == '.') { char *end; double v = strtod(p, &end); ps->p = end; return v; }
    if ((*p == 'U' || *p == 'u') && isdigit((unsigned char)p[1])) {
        char *end;
        int u = (int)strtol(p + 1, &end, 10);
        if (*end != '.') { ps->error = 1; return 0; }
        const char *id = end + 1, *e = id;
        while (isalnum((unsigned char)*e) || *e == '_' || *e == '&' || *e == '.') e++;
        char *ident = strndup(id, e - id);
        double v = 0;
        if (get_number(u, 0, ident, &v) != FZ_OK) ps->error = 1;
        free(ident);
        ps->p = e;
        return v;
    }
    const char *e = p;
    while (isalpha((unsigned char)*e)) e++;
    char *name = strndup(p, e - p);
    ps->p = e;
    double a = 0, b = 0, r = 0;
    if (!accept(ps, '(')) { ps->error = 1; free(name); return 0; }
    a = expr(ps);
    int two = accept(ps, ',');
    if (two) b = expr(ps);
    if (!accept(ps, ')')) ps->error = 1;
    if (streqi(name, "SIN") && !two) r = sin(a * M_PI / 180);
    else if (streqi(name, "COS") && !two) r = cos(a * M_PI / 180);
    else if (streqi(name, "ATAN") && two) r = atan2(a, b) * 180 / M_PI;
    else if (streqi(name, "AND") && two) r = (double)((long long)a & (long long)b);
    else ps->error = 1;
    free(name);
    return r;
}

static double unary(parser *ps)
{
    if (accept(ps, '-')) return -unary(ps);
    if (accept(ps, '+')) return unary(ps);
    double v = primary(ps);
    if (accept(ps, '^')) v = pow(v, unary(ps));
    return v;
}

static double term(parser *ps)
{
    double v = unary(ps);
    for (;;) {
        if (accept(ps, '*')) v *= unary(ps);
        else if (accept(ps, '/')) { double d = unary(ps); if (d == 0) ps->error = 1; else v /= d; }
        else return v;
    }
}

static double expr(parser *ps)
{
    double v = term(ps);
    for (;;) {
        if (accept(ps, '+')) v += term(ps);
        else if (accept(ps, '-')) v -= term(ps);
        else return v;
    }
}

API int Calculate(const char *expression, int option, double *result)
{
    GUARD;
    (void)option;
    parser ps = { expression ? expression : "", 0 };
    double v = expr(&ps);
    skip(&ps);
    if (ps.error || *ps.p || !isfinite(v)) return FZ_ERROR;
    *result = v;
    return FZ_OK;
}

/* "<ident> <ident>" (description, then the expression as it follows "U<unit>.") for each number of the unit, separated by ';'. */
static char *unit_expressions(int u)
{
    char *sec = unit_sec(-1, u), *r = xstrdup("");
    const char *k, *v;
    for (int i = 0; sec && (k = ini_key_at(model(), sec, i, &v)); i++) {
        if (k[0] == '@' || !is_number(v, NULL)) continue;
        char *n = xprintf("%s%s%s %s", r, *r ? ";" : "", k, k);
        free(r);
        r = n;
    }
    free(sec);
    return r;
}

API int GetUnitExpressionLength(int unitNo)
{
    GUARD;
    char *s = unit_expressions(unitNo);
    wchar16 *w = u8_to_u16(s);
    int n = (int)u16len(w);
    free(w);
    free(s);
    return n;
}

API int GetUnitExpression(int unitNo, wchar16 *expString)
{
    GUARD;
    char *s = unit_expressions(unitNo);
    wchar16 *w = u8_to_u16(s);
    size_t n = u16len(w);
    memcpy(expString, w, (n + 1) * sizeof(wchar16));
    free(w);
    free(s);
    return unit_count(-1) > unitNo && unitNo >= 0 ? FZ_OK : FZ_NOTFOUND;
}

/* ---- save and load: "" is the data root's file; -1 the current scene or scene group ---- */

API int SaveData(void)
{
    GUARD;
    char *f = root_file(SAVED "SystemData.ini");
    int r = ini_save(sysdata(), f, 1);
    free(f);
    return r | model_save("");
}

/* A scene group or scene file holds the part's sections renamed to "SceneGroup..." / "Scene...";
 * loading one replaces the part (sec, which these free). */
static int save_part(char *sec, const char *as, const char *fileName)
{
    ini_t *out = ini_new();
    char *f = data_file(fileName, "");
    ini_copy_sections(out, model(), sec, as);
    int r = ini_save(out, f, 1);
    ini_free(out);
    free(sec);
    free(f);
    return r;
}

static int load_part(char *sec, const char *as, const char *fileName)
{
    char *f = data_file(fileName, "");
    int found = is_file(f);
    if (found) {
        ini_t *in = ini_load(f, 1);
        ini_del_sections(model(), sec);
        ini_copy_sections(model(), in, as, sec);
        ini_free(in);
    }
    free(sec);
    free(f);
    return found ? FZ_OK : FZ_NOTFOUND;
}

/* The controller keeps each scene group as SceneGroup<g>.scg in its setting data folder, where
 * the job lists look for it: written with the saved model, and as the model is read from it; a
 * file newer than the model file read (one a settings load put there) replaces its scene group. */
static void scg_load(const char *from)
{
    struct stat m, s;
    char *dir = fz_path(2);
    int have = stat(from, &m) == 0;
    for (int g = 0;; g++) {
        char *sec = group_sec(g), *f = xprintf("%sSceneGroup%d.scg", dir, g);
        int found = stat(f, &s) == 0, known = ini_has_section(model(), sec);
        if (found && (!have || s.st_mtim.tv_sec > m.st_mtim.tv_sec ||
                      (s.st_mtim.tv_sec == m.st_mtim.tv_sec && s.st_mtim.tv_nsec >= m.st_mtim.tv_nsec)))
            load_part(sec, "SceneGroup", f);
        else free(sec);
        free(f);
        if (!found && !known) break;
    }
    free(dir);
}

static void scg_save(void)
{
    char *dir = fz_path(2);
    for (int g = 0;; g++) {
        char *sec = group_sec(g), *f = xprintf("%sSceneGroup%d.scg", dir, g);
        if (!ini_has_section(model(), sec)) { free(sec); free(f); break; }
        save_part(sec, "SceneGroup", f);
        free(f);
    }
    free(dir);
}

API int SaveSceneGroup(int sceneGroupNo, const char *fileName)
{
    GUARD;
    if (!fileName || !*fileName) return model_save("");
    return save_part(group_sec(sceneGroupNo), "SceneGroup", fileName);
}

API int LoadSceneGroup(int sceneGroupNo, const char *fileName)
{
    GUARD;
    if (!fileName || !*fileName) return model_load("");
    int r = load_part(group_sec(sceneGroupNo), "SceneGroup", fileName);
    if (r == FZ_OK && (sceneGroupNo < 0 || sceneGroupNo == cur_group)) cur_scene = 0;
    return r;
}

API int SaveScene(int sceneNo, const char *fileName)
{
    GUARD;
    if (!fileName || !*fileName) return model_save("");
    return save_part(scene_sec(sceneNo), "Scene", fileName);
}

API int LoadScene(int sceneNo, const char *fileName)
{
    GUARD;
    return load_part(scene_sec(sceneNo), "Scene", fileName);
}

/* A backup holds the system data as [System/...] and the model as [Model/...] sections. */
API int SaveBackupData(const char *fileName)
{
    GUARD;
    ini_t *out = ini_new();
    ini_copy_sections(out, sysdata(), "", "System/");
    ini_copy_sections(out, model(), "", "Model/");
    char *f = data_file(fileName, "Backup.ini");
    int r = ini_save(out, f, 1);
    ini_free(out);
    free(f);
    return r;
}

API int LoadBackupData(const char *fileName)
{
    GUARD;
    char *f = data_file(fileName, "Backup.ini");
    if (!is_file(f)) { free(f); return FZ_NOTFOUND; }
    ini_t *in = ini_load(f, 1);
    ini_t *sys = sysdata(), *m = model();
    ini_del_sections(sys, "");
    ini_del_sections(m, "");
    ini_copy_sections(sys, in, "System/", "");
    ini_copy_sections(m, in, "Model/", "");
    cur_group = cur_scene = 0;
    ini_free(in);
    free(f);
    return FZ_OK;
}
