/* Stand-in for the controller's macro scene data (part of FZ-VBSupport.dll, called from the scene
 * data calls of fzscene.c), as the macro editor (025) uses it:
 * - the keyed data "refVar:<name>" (its reference values) and "unitLabel:<label>" (unit labels):
 *   reading "refVar" or "unitLabel" answers the names whose value is not empty, comma-separated;
 * - the datum "direct": setting it to a scene macro command runs it; the commands are
 *   SetSceneData "<datum>",<value> and GetSceneData "<datum>",<variable> (the datum copied into
 *   the scene datum named by the variable). Other commands are refused. */
#define _GNU_SOURCE
#include "fzcore.h"
#include <ctype.h>
#include <stdlib.h>
#include <string.h>
#include <strings.h>

/* The list answered for a keyed family, or NULL when ident is not one. */
char *scene_macro_get(ini_t *model, const char *sec, const char *ident)
{
    if (!ident || (strcasecmp(ident, "refVar") && strcasecmp(ident, "unitLabel"))) return NULL;
    size_t n = strlen(ident);
    char *list = xstrdup("");
    const char *k, *v;
    for (int i = 0; (k = ini_key_at(model, sec, i, &v)); i++) {
        if (strncasecmp(k, ident, n) || k[n] != ':' || !v || !*v) continue;
        char *more = xprintf(*list ? "%s,%s" : "%s%s", list, k + n + 1);
        free(list);
        list = more;
    }
    return list;
}

static char *word(const char **p)
{
    while (isspace((unsigned char)**p) || **p == ',') (*p)++;
    const char *start = *p;
    if (*start == '"') {
        const char *end = strchr(++start, '"');
        if (!end) end = start + strlen(start);
        *p = *end ? end + 1 : end;
        return strndup(start, end - start);
    }
    while (**p && **p != ',' && !isspace((unsigned char)**p)) (*p)++;
    return strndup(start, *p - start);
}

/* 1 when ident is "direct" (data = the command), with *result the call's answer. */
int scene_macro_set(ini_t *model, const char *sec, const char *ident, const char *data, int *result)
{
    if (!ident || strcasecmp(ident, "direct")) return 0;
    const char *p = data ? data : "";
    char *cmd = word(&p), *datum = word(&p), *arg = word(&p);
    *result = FZ_OK;
    if (!strcasecmp(cmd, "SetSceneData") && *datum) ini_set(model, sec, datum, arg);
    else if (!strcasecmp(cmd, "GetSceneData") && *datum && *arg) {
        const char *v = ini_get(model, sec, datum);
        ini_set(model, sec, arg, v ? v : "");
    } else *result = FZ_NOTFOUND;
    free(cmd); free(datum); free(arg);
    return 1;
}
