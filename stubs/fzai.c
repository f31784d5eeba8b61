/* Stand-in for the controller's system information item and AI processing items, part of
 * libFZ-VBSupport.so: the data these units work out rather than keep.
 *
 * A SystemInfo unit answers the size and free space of the controller's drive E: (here the file
 * system of the data root).
 *
 * A DnnInspectLite or DnnClassify unit works on the training images of the folder its datum
 * imageDirPath names (set: the unit reads the folder). Inspection: list 0 the images of NG\, list
 * 1 those of OK\, NG\MASK\<name>.txt the drawn defects (editAnnotImagePos strokes, saved by
 * saveOrgAnnotImage). Classification: list 0 every image of LABELED\, list 1 those of class 0,
 * the class in LABELED\MASK\<name>.txt. imageFileLabel picks the list, imageFileN the image. The
 * training protocol (activeLearnInit, the extraction loop, activeLearnProcStart/Check,
 * activeLearnFinish, activeLearnSaveResult) learns the mean and spread of a plain image feature
 * (the mean byte value of the file's pixel data) over the good images, and scores each image by
 * its distance from them (0..100); the model and scores are kept in the unit (keys @ai...) and
 * the unit counts as trained. checkMeasureRgn is 1 (a bad region) while the unit's figure 0, its
 * measurement region, holds no figure or one of no kind. No licence is checked or granted here. */
#define _GNU_SOURCE
#include "fzcore.h"
#include <dirent.h>
#include <math.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>
#include <sys/statvfs.h>

static char *unit_section(int u) { return xprintf("SceneGroup%d.Scene%d.Unit%d", current_group(), current_scene(), u); }
static const char *kept(const char *sec, const char *key) { return ini_get(model(), sec, key); }
static int kept_int(const char *sec, const char *key) { const char *v = kept(sec, key); return v ? atoi(v) : 0; }

static int is_classify(const char *item) { return streqi(item, "DnnClassify"); }

/* The folder of list label (0, 1) under dir, as a caller's path. */
static char *list_folder(const char *item, const char *dir, int label)
{
    return xprintf("%s\\%s", dir, is_classify(item) ? "LABELED" : label == 0 ? "NG" : "OK");
}

static int by_name(const void *a, const void *b) { return strcmp(*(char *const *)a, *(char *const *)b); }

/* The image file names of a folder, sorted, joined with '|'. */
static char *scan(const char *folder)
{
    char *p = data_file(folder, "");
    DIR *d = opendir(p);
    free(p);
    char **names = NULL;
    size_t n = 0;
    for (struct dirent *e; d && (e = readdir(d));) {
        const char *ext = strrchr(e->d_name, '.');
        if (!ext || !(strcasecmp(ext, ".ifz") == 0 || strcasecmp(ext, ".bmp") == 0 || strcasecmp(ext, ".png") == 0 ||
                      strcasecmp(ext, ".jpg") == 0)) continue;
        names = realloc(names, (n + 1) * sizeof *names);
        names[n++] = xstrdup(e->d_name);
    }
    if (d) closedir(d);
    qsort(names, n, sizeof *names, by_name);
    char *joined = xstrdup("");
    for (size_t i = 0; i < n; i++) {
        char *j = xprintf("%s%s%s", joined, i ? "|" : "", names[i]);
        free(joined);
        free(names[i]);
        joined = j;
    }
    free(names);
    return joined;
}

/* Item n of a '|' list (malloc'd), or NULL. */
static char *nth(const char *list, int n)
{
    for (int i = 0; list && *list; i++) {
        size_t len = strcspn(list, "|");
        if (i == n) return xprintf("%.*s", (int)len, list);
        list += len + (list[len] == '|');
    }
    return NULL;
}

static int count(const char *list)
{
    int n = 0;
    for (; list && *list; n++) { size_t len = strcspn(list, "|"); list += len + (list[len] == '|'); }
    return n;
}

static char *mask_file(const char *item, const char *dir, const char *name)
{
    char *base = xstrdup(name), *dot = strrchr(base, '.');
    if (dot) *dot = 0;
    char *f = xprintf("%s\\%s\\MASK\\%s.txt", dir, is_classify(item) ? "LABELED" : "NG", base);
    free(base);
    return f;
}

/* The class of an image of a classification unit (its label file), -1 without one. */
static int image_class(const char *item, const char *dir, const char *name)
{
    char *f = mask_file(item, dir, name), *p = data_file(f, "");
    char *text = read_file(p, NULL);
    int c = text ? atoi(text) : -1;
    free(text); free(p); free(f);
    return c;
}

/* Reads the folder into the unit: list 0 and list 1. */
static void read_lists(const char *sec, const char *item)
{
    const char *dir = kept(sec, "imageDirPath");
    if (!dir) return;
    char *f0 = list_folder(item, dir, 0), *all = scan(f0);
    ini_set(model(), sec, "@ailist0", all);
    if (is_classify(item)) {
        char *good = xstrdup("");
        for (int i = 0, n = count(all); i < n; i++) {
            char *name = nth(all, i);
            if (image_class(item, dir, name) == 0) { char *g = xprintf("%s%s%s", good, *good ? "|" : "", name); free(good); good = g; }
            free(name);
        }
        ini_set(model(), sec, "@ailist1", good);
        free(good);
    } else {
        char *f1 = list_folder(item, dir, 1), *ok = scan(f1);
        ini_set(model(), sec, "@ailist1", ok);
        free(ok); free(f1);
    }
    free(all); free(f0);
}

static char *list_key(int label) { return xprintf("@ailist%d", label ? 1 : 0); }

/* The path of the current image (imageFileLabel, imageFileN), malloc'd, or NULL. */
static char *current_image(const char *sec, const char *item, char **name_out)
{
    const char *dir = kept(sec, "imageDirPath");
    int label = kept_int(sec, "imageFileLabel");
    char *k = list_key(label), *name = nth(kept(sec, k), kept_int(sec, "imageFileN"));
    free(k);
    if (!dir || !name) { free(name); return NULL; }
    const char *sub = is_classify(item) ? "LABELED" : label == 0 ? "NG" : "OK";
    char *path = xprintf("%s\\%s\\%s", dir, sub, name);
    if (name_out) *name_out = name; else free(name);
    return path;
}

/* The feature of an image file: the mean byte value of its pixel data (after a BMP header). */
static double feature(const char *file)
{
    char *p = data_file(file, "");
    size_t n = 0;
    unsigned char *d = (unsigned char *)read_file(p, &n);
    free(p);
    if (!d || n == 0) { free(d); return 0; }
    size_t start = n > 54 && d[0] == 'B' && d[1] == 'M' ? 54 : 0;
    double sum = 0;
    for (size_t i = start; i < n; i++) sum += d[i];
    free(d);
    return sum / (double)(n - start);
}

static double score_of(double f, double mean, double spread)
{
    double s = 100.0 * fabs(f - mean) / (4.0 * spread + 1.0);
    return s > 100 ? 100 : s;
}

/* Learns the model from list 1 (good images) and scores both lists. Returns 0, or -1 without
 * good images. */
static int train(const char *sec, const char *item)
{
    const char *dir = kept(sec, "imageDirPath");
    const char *good = kept(sec, "@ailist1");
    int n = count(good);
    if (!dir || n == 0) return -1;
    double sum = 0, sq = 0;
    for (int i = 0; i < n; i++) {
        char *name = nth(good, i), *f = xprintf("%s\\%s\\%s", dir, is_classify(item) ? "LABELED" : "OK", name);
        double v = feature(f);
        sum += v; sq += v * v;
        free(f); free(name);
    }
    double mean = sum / n, spread = sqrt(fmax(0, sq / n - mean * mean));
    char *m = xprintf("%.6f,%.6f", mean, spread);
    ini_set(model(), sec, "@aimodel", m);
    free(m);
    for (int label = 0; label < 2; label++) {
        char *k = list_key(label), *scores = xstrdup("");
        const char *list = kept(sec, k);
        for (int i = 0, c = count(list); i < c; i++) {
            char *name = nth(list, i);
            const char *sub = is_classify(item) ? "LABELED" : label == 0 ? "NG" : "OK";
            char *f = xprintf("%s\\%s\\%s", dir, sub, name);
            char *s = xprintf("%s%s%.1f", scores, i ? "|" : "", score_of(feature(f), mean, spread));
            free(scores); scores = s;
            free(f); free(name);
        }
        char *sk = xprintf("@aiscore%d", label);
        ini_set(model(), sec, sk, scores);
        free(sk); free(scores); free(k);
    }
    return 0;
}

static const char *number(double v)
{
    static char buf[64];
    snprintf(buf, sizeof buf, "%.15g", v);
    return buf;
}

static const char *answer(char *s)
{
    static char *last;
    free(last);
    last = s;
    return s ? s : "";
}

/* The value of a datum the unit works out, or NULL for a kept datum. */
const char *ai_datum(int u, const char *ident)
{
    const char *item = unit_item(-1, u);
    if (!item || !ident) return NULL;
    if (streqi(item, "SystemInfo") && (streqi(ident, "disk.TotalE") || streqi(ident, "disk.AvailableE"))) {
        struct statvfs st;
        if (statvfs(data_root(), &st) != 0) return "0";
        return number((double)(streqi(ident, "disk.TotalE") ? st.f_blocks : st.f_bavail) * st.f_frsize);
    }
    if (!streqi(item, "DnnInspectLite") && !is_classify(item)) return NULL;
    char *sec = unit_section(u);
    const char *r = NULL;
    const char *l0 = kept(sec, "@ailist0"), *l1 = kept(sec, "@ailist1");
    if (!l0 && kept(sec, "imageDirPath")) { read_lists(sec, item); l0 = kept(sec, "@ailist0"); l1 = kept(sec, "@ailist1"); }
    if (l0 && streqi(ident, "NGDataCnt")) r = number(count(l0));
    else if (l0 && streqi(ident, "OKDataCnt")) r = number(count(l1));
    else if (streqi(ident, "allImageFileName")) { char *k = list_key(kept_int(sec, "imageFileLabel")); r = kept(sec, k) ? kept(sec, k) : ""; free(k); }
    else if (streqi(ident, "imageFilePathName")) r = answer(current_image(sec, item, NULL));
    else if (streqi(ident, "checkTempDirPath")) {
        char *p = kept(sec, "tmpDirPath") ? data_file(kept(sec, "tmpDirPath"), "") : NULL;
        r = p && is_dir(p) ? "0" : "1";
        free(p);
    } else if (streqi(ident, "loadImageFileLabel") || streqi(ident, "imageFileDefectlessNg") || streqi(ident, "imageFileGTDefKind")) {
        char *name = NULL, *path = current_image(sec, item, &name);
        const char *dir = kept(sec, "imageDirPath");
        if (!name) r = "-1";
        else if (streqi(ident, "imageFileDefectlessNg")) {
            char *m = mask_file(item, dir, name), *p = data_file(m, "");
            r = is_file(p) ? "0" : "1";
            free(p); free(m);
        } else r = number(image_class(item, dir, name));
        free(name); free(path);
    } else if (streqi(ident, "cntDefectlessNgImage")) {
        int n = 0;
        for (int i = 0, c = count(l0); i < c && !is_classify(item); i++) {
            char *name = nth(l0, i), *m = mask_file(item, kept(sec, "imageDirPath"), name), *p = data_file(m, "");
            n += !is_file(p);
            free(p); free(m); free(name);
        }
        r = number(n);
    } else if (streqi(ident, "imageFileNgScore") || streqi(ident, "imageFileNonNgScore") || streqi(ident, "imageFileMaxScore") ||
               streqi(ident, "imageFilePredDefKindSoore")) {
        int label = kept_int(sec, "imageFileLabel");
        char *sk = xprintf("@aiscore%d", label ? 1 : 0), *s = nth(kept(sec, sk), kept_int(sec, "imageFileN"));
        double v = s ? atof(s) : -9999;
        /* the good part of an NG image scores as a good image would */
        if (streqi(ident, "imageFileNonNgScore") && label == 0 && s) v = 0;
        r = number(v);
        free(s); free(sk);
    }
    /* the training protocol */
    else if (streqi(ident, "activeLearnInit")) {
        read_lists(sec, item);
        ini_set(model(), sec, "@aicursor", "0");
        ini_set(model(), sec, "@aistatus", "0");
        r = count(kept(sec, "@ailist0")) + count(kept(sec, "@ailist1")) > 0 ? "0" : NULL;
    } else if (streqi(ident, "activeLearnExtractionFilepath") || streqi(ident, "activeLearnExtractionCnt") ||
               streqi(ident, "activeLearnExtractionIncriment")) {
        int k = kept_int(sec, "@aicursor"), n0 = count(l0), total = n0 + count(is_classify(item) ? NULL : l1);
        if (streqi(ident, "activeLearnExtractionCnt")) r = number(k);
        else if (streqi(ident, "activeLearnExtractionIncriment")) {
            ini_set(model(), sec, "@aicursor", number(k + 1));
            r = k + 1 < total ? "1" : "0";
        } else {
            int label = k < n0 ? 0 : 1;
            char *lk = list_key(label), *name = nth(kept(sec, lk), label ? k - n0 : k);
            const char *sub = is_classify(item) ? "LABELED" : label == 0 ? "NG" : "OK";
            r = name ? answer(xprintf("%s\\%s\\%s", kept(sec, "imageDirPath"), sub, name)) : NULL;
            free(name); free(lk);
        }
    } else if (streqi(ident, "activeLearnProcStart")) {
        ini_set(model(), sec, "@aistatus", train(sec, item) == 0 ? "1" : "-1");
        r = "0";
    } else if (streqi(ident, "activeLearnProcCheck")) r = kept(sec, "@aistatus") ? kept(sec, "@aistatus") : "0";
    else if (streqi(ident, "activeLearnProcErrorStatus")) r = kept_int(sec, "@aistatus") == -1 ? "1" : "0";
    else if (streqi(ident, "activeLearnProcIteration") || streqi(ident, "activeLearnProcPhase")) r = kept_int(sec, "@aistatus") == 1 ? "1" : "0";
    else if (streqi(ident, "activeLearnTestProgress") || streqi(ident, "activeLearnTrainProgress")) r = kept_int(sec, "@aistatus") == 1 ? "100" : "0";
    else if (streqi(ident, "activeLearnFinish") || streqi(ident, "activeLearnCansel")) r = "0";
    else if (streqi(ident, "activeLearnSaveResult")) {
        if (kept_int(sec, "@aistatus") == 1) ini_set(model(), sec, "IsTrained", "1");
        r = kept_int(sec, "@aistatus") == 1 ? "0" : "-1";
    } else if (streqi(ident, "saveOrgAnnotImage")) {
        char *name = NULL, *path = current_image(sec, item, &name);
        const char *strokes = kept(sec, "@aistrokes");
        int ok = 0;
        if (name && strokes) {
            char *m = mask_file(item, kept(sec, "imageDirPath"), name), *p = data_file(m, "");
            FILE *f = fopen(p, "a");
            if (f) { ok = fputs(strokes, f) >= 0; fclose(f); }
            free(p); free(m);
            ini_set(model(), sec, "@aistrokes", "");
        }
        r = ok || !strokes || !*strokes ? "0" : "1";
        free(name); free(path);
    } else if (streqi(ident, "checkMeasureRgn")) {
        const char *f = kept(sec, "@figure0"), *first = f ? strchr(f, ',') : NULL;
        r = first && atoi(f) >> 16 > 0 && (atoi(first + 1) & 0xFFFF) ? "0" : "1";
    } else if (streqi(ident, "backupAnnotImage") || streqi(ident, "overlayAnnotImage") || streqi(ident, "freeOverlaidImage") ||
               streqi(ident, "annotImage2DefArea")) r = "0";
    free(sec);
    return r;
}

/* A datum set on a unit, after it is kept: the AI units read their folder and record strokes. */
void ai_set(int u, const char *ident, const char *value)
{
    const char *item = unit_item(-1, u);
    if (!item || !ident || (!streqi(item, "DnnInspectLite") && !is_classify(item))) return;
    char *sec = unit_section(u);
    if (streqi(ident, "imageDirPath")) read_lists(sec, item);
    else if (streqi(ident, "editAnnotImagePos") && value && strcmp(value, "-1,-1,-1,-1") != 0) {
        const char *s = kept(sec, "@aistrokes");
        char *all = xprintf("%s%s\n", s ? s : "", value);
        ini_set(model(), sec, "@aistrokes", all);
        free(all);
    }
    free(sec);
}
