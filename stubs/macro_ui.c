/* Stand-in for the controller's Macro_UI.dll (the macro interpreter). The macro language is not
 * interpreted: a program is loaded, saved and searched for its subroutine labels (lines that
 * start with '*'); a call or jump answers whether the label exists; variables keep what is set;
 * the argument, string and any-type arrays hold what the caller puts in them. */
#define _GNU_SOURCE
#include "fzcommon.h"
#include <ctype.h>
#include <stdio.h>
#include <stdlib.h>
#include <string.h>

enum { T_INTEGER = 0, T_DOUBLE = 1, T_STRING = 2, OK = 0, FATAL = -1 };

typedef struct { int type, i; double d; wchar16 *s; } anytype;
typedef struct { int n; anytype *v; } argarray;
typedef struct { int n; wchar16 **s; } strarray;
typedef struct var { char *name; anytype value; struct var *next; } var;
typedef struct { int core, location; char *program, *dialogId, *last; var *vars; } macro;

static void clear_any(anytype *a) { free(a->s); memset(a, 0, sizeof *a); }

static void copy_any(anytype *dst, const anytype *src)
{
    clear_any(dst);
    *dst = *src;
    if (src->s) {
        size_t n = (u16len(src->s) + 1) * sizeof(wchar16);
        dst->s = memcpy(malloc(n), src->s, n);
    }
}

/* ---- AnyType, argument and string arrays ---- */

API void *CreateAnyType(void) { return calloc(1, sizeof(anytype)); }
API int DeleteAnyType(void *h) { if (h) clear_any(h); free(h); return OK; }
API int SetAnyType_Int(anytype *h, int value) { if (!h) return FATAL; clear_any(h); h->type = T_INTEGER; h->i = value; return OK; }
API int SetAnyType_Double(anytype *h, double value) { if (!h) return FATAL; clear_any(h); h->type = T_DOUBLE; h->d = value; return OK; }
API int SetAnyType_String(anytype *h, const char *value) { if (!h) return FATAL; clear_any(h); h->type = T_STRING; h->s = u8_to_u16(value); return OK; }
API int GetAnyType_Type(anytype *h) { return h ? h->type : FATAL; }
API int GetAnyType_Int(anytype *h, int *value) { if (!h || h->type != T_INTEGER) return FATAL; *value = h->i; return OK; }
API int GetAnyType_Double(anytype *h, double *value) { if (!h || h->type != T_DOUBLE) return FATAL; *value = h->d; return OK; }
API int GetAnyType_String(anytype *h, const wchar16 **value) { if (!h || h->type != T_STRING) return FATAL; *value = h->s; return OK; }

API void *CreateArgumentArray(int indexCount)
{
    if (indexCount < 0) return NULL;
    argarray *a = calloc(1, sizeof *a);
    a->n = indexCount;
    a->v = calloc(indexCount + 1, sizeof(anytype));
    return a;
}

API int DeleteArgumentArray(argarray *a)
{
    for (int i = 0; a && i < a->n; i++) clear_any(&a->v[i]);
    if (a) free(a->v);
    free(a);
    return OK;
}

static anytype *arg(argarray *a, int i) { return a && i >= 0 && i < a->n ? &a->v[i] : NULL; }

API int SetArgumentArray_Int(argarray *a, int i, int value) { return SetAnyType_Int(arg(a, i), value); }
API int SetArgumentArray_Double(argarray *a, int i, double value) { return SetAnyType_Double(arg(a, i), value); }
API int SetArgumentArray_String(argarray *a, int i, const char *value) { return SetAnyType_String(arg(a, i), value); }
API int GetArgumentArray_Type(argarray *a, int i) { return GetAnyType_Type(arg(a, i)); }
API int GetArgumentArray_Int(argarray *a, int i, int *value) { return GetAnyType_Int(arg(a, i), value); }
API int GetArgumentArray_Double(argarray *a, int i, double *value) { return GetAnyType_Double(arg(a, i), value); }
API int GetArgumentArray_String(argarray *a, int i, const wchar16 **value) { return GetAnyType_String(arg(a, i), value); }

API void *CreateStringArray(void) { return calloc(1, sizeof(strarray)); }

API int DeleteStringArray(strarray *a)
{
    for (int i = 0; a && i < a->n; i++) free(a->s[i]);
    if (a) free(a->s);
    free(a);
    return OK;
}

API int GetStringArray_Count(strarray *a) { return a ? a->n : 0; }

API int GetStringArray_String(strarray *a, int i, const wchar16 **value)
{
    if (!a || i < 0 || i >= a->n) return FATAL;
    *value = a->s[i];
    return OK;
}

/* ---- programs ---- */

/* Adds each label of the program ("*NAME" at the start of a line) to the string array. */
static int labels(const char *program, strarray *out)
{
    if (!out) return FATAL;
    char *copy = xstrdup(program), *save = NULL;
    for (char *line = strtok_r(copy, "\r\n", &save); line; line = strtok_r(NULL, "\r\n", &save)) {
        while (isspace((unsigned char)*line)) line++;
        if (*line != '*' || !line[1]) continue;
        char *end = line;
        while (*end && !isspace((unsigned char)*end) && *end != '\'') end++;
        *end = 0;
        out->s = realloc(out->s, (out->n + 1) * sizeof(wchar16 *));
        out->s[out->n++] = u8_to_u16(line);
    }
    free(copy);
    return OK;
}

static int has_label(const macro *m, const char *label)
{
    strarray found = { 0, NULL };
    int yes = 0;
    labels(m && m->program ? m->program : "", &found);
    for (int i = 0; i < found.n; i++) {
        char *l = u16_to_u8(found.s[i]);
        if (label && (streqi(l, label) || streqi(l + 1, label))) yes = 1;
        free(l);
        free(found.s[i]);
    }
    free(found.s);
    return yes;
}

static char *read_program(const char *fileName)
{
    if (!fileName || !*fileName) return NULL;
    char *p = native_path(fileName), *text = is_file(p) ? read_text(p) : NULL;
    free(p);
    return text;
}

API void *Macro_CreateMacro_UI(int coreRANo)
{
    macro *m = calloc(1, sizeof *m);
    m->core = coreRANo;
    return m;
}

API int Macro_CloseMacro_UI(macro *m)
{
    if (!m) return FATAL;
    for (var *v = m->vars, *n; v; v = n) { n = v->next; free(v->name); clear_any(&v->value); free(v); }
    free(m->program);
    free(m->dialogId);
    free(m->last);
    free(m);
    return OK;
}

API int Macro_LoadProgram(macro *m, const char *fileName)
{
    char *text = read_program(fileName);
    if (!m || !text) { free(text); return FATAL; }
    free(m->program);
    m->program = text;
    return OK;
}

API int Macro_SaveProgram(macro *m, const char *fileName)
{
    if (!m || !fileName || !*fileName) return FATAL;
    char *p = native_path(fileName);
    FILE *f = fopen(p, "wb");
    free(p);
    if (!f) return FATAL;
    fputs(m->program ? m->program : "", f);
    return fclose(f) == 0 ? OK : FATAL;
}

API int Macro_SetProgramLocation(macro *m, int programLocation) { if (!m) return FATAL; m->location = programLocation; return OK; }

API int Macro_SetDialogId(macro *m, const char *dialogId)
{
    if (!m) return FATAL;
    free(m->dialogId);
    m->dialogId = xstrdup(dialogId);
    return OK;
}

/* The command is kept, not run. */
API int Macro_DirectExecute(macro *m, const char *commandLine)
{
    if (!m) return FATAL;
    free(m->last);
    m->last = xstrdup(commandLine);
    return OK;
}

API int Macro_Gosub(macro *m, const char *labelName) { return has_label(m, labelName) ? OK : FATAL; }

API int Macro_Call(macro *m, const char *labelName, argarray *arguments)
{
    (void)arguments;
    return has_label(m, labelName) ? OK : FATAL;
}

API int Macro_GetSubroutineList(macro *m, strarray *list, int option)
{
    (void)option;
    return m ? labels(m->program ? m->program : "", list) : FATAL;
}

API int Macro_GetSubroutineListF(const char *fileName, strarray *list, int coreRANo, int programLocation, int option)
{
    (void)coreRANo; (void)programLocation; (void)option;
    char *text = read_program(fileName);
    int r = text ? labels(text, list) : FATAL;
    free(text);
    return r;
}

/* ---- variables ---- */

static var *variable(macro *m, const char *name, int create)
{
    for (var *v = m->vars; v; v = v->next)
        if (streqi(v->name, name)) return v;
    if (!create) return NULL;
    var *v = calloc(1, sizeof *v);
    v->name = xstrdup(name);
    v->next = m->vars;
    return m->vars = v;
}

API int Macro_SetVariableA(macro *m, const char *variableName, const anytype *data)
{
    if (!m || !data) return FATAL;
    copy_any(&variable(m, variableName, 1)->value, data);
    return OK;
}

API int Macro_GetVariableA(macro *m, const char *variableName, anytype *data)
{
    var *v = m && data ? variable(m, variableName, 0) : NULL;
    if (!v) return FATAL;
    copy_any(data, &v->value);
    return OK;
}

API int Macro_SetVariable(macro *m, const char *variableName, const char *data)
{
    if (!m) return FATAL;
    var *v = variable(m, variableName, 1);
    return SetAnyType_String(&v->value, data);
}

/* Writes the value as text into the caller's string, within its length and maxLength. */
API int Macro_GetVariable(macro *m, const char *variableName, char *data, int maxLength)
{
    var *v = m ? variable(m, variableName, 0) : NULL;
    if (!v || !data) return FATAL;
    char *text = v->value.type == T_STRING ? u16_to_u8(v->value.s)
               : v->value.type == T_DOUBLE ? xprintf("%.15g", v->value.d) : xprintf("%d", v->value.i);
    size_t cap = strlen(data) + 1;
    if (maxLength > 0 && (size_t)maxLength < cap) cap = maxLength;
    put_u8(data, cap, text);
    free(text);
    return OK;
}
