/* Stand-in for the Windows gdi32.dll functions the parts call (bin/<assembly>.config maps
 * "gdi32" here, as Mono's own configuration maps it to libgdiplus). Brushes are numbered so that
 * they can be used and deleted. A device context handle here is what Mono's Graphics.GetHdc
 * answers (its GDI+ graphics) and a font what Font.ToHfont answers (its GDI+ font), both cut to
 * 32 bits by the callers' Integer parameters: they are taken back to the full address nearest
 * this thread's heap, and user32's DrawText and FillRect (gdi_text, gdi_fill) draw through
 * libgdiplus with the selected font, the text colour and the brush colour. */
#define _GNU_SOURCE
#include "fzcommon.h"
#include <dlfcn.h>
#include <stdlib.h>
#include <string.h>

typedef struct { int left, top, right, bottom; } rect;
typedef struct { float x, y, w, h; } rectf;

static int next_brush = 0x1000, text_color, background_mode = 2, font;
static int brush_color[256];

API int SetTextColor(int hdc, int color) { (void)hdc; int old = text_color; text_color = color; return old; }
API int SetBkMode(int hdc, int mode) { (void)hdc; int old = background_mode; background_mode = mode; return old; }
API int DeleteObject(int object) { return object != 0; }
API int CreateSolidBrush(int color) { brush_color[next_brush & 255] = color; return next_brush++; }
static int is_brush(int object) { return object >= 0x1000 && object < next_brush; }
/* A font is kept for the text drawn next (brushes are passed to FillRect itself). */
API int SelectObject(int hdc, int object) { (void)hdc; int old = font; if (!is_brush(object)) font = object; return old; }

/* The full address of a 32-bit handle: the one nearest a fresh allocation of this thread. */
static void *full(int handle)
{
    void *probe = malloc(1);
    intptr_t p = (intptr_t)probe, h = (p & ~(intptr_t)0xFFFFFFFF) | (uint32_t)handle;
    free(probe);
    if (h - p > 0x7FFFFFFF) h -= (intptr_t)1 << 32;
    else if (p - h > 0x7FFFFFFF) h += (intptr_t)1 << 32;
    return handle ? (void *)h : NULL;
}

static void *gdip(const char *name)
{
    static void *lib;
    if (!lib) lib = dlopen("libgdiplus.so.0", RTLD_NOW | RTLD_NOLOAD);
    if (!lib) lib = dlopen("libgdiplus.so", RTLD_NOW);
    return lib ? dlsym(lib, name) : NULL;
}

static unsigned argb(int colorref) { return 0xFF000000u | (colorref & 0xFF) << 16 | (colorref & 0xFF00) | (colorref >> 16 & 0xFF); }

static void *solid(unsigned color)
{
    int (*create)(unsigned, void **) = (int (*)(unsigned, void **))gdip("GdipCreateSolidFill");
    void *brush = NULL;
    if (create) create(color, &brush);
    return brush;
}

static void release(void *brush)
{
    int (*del)(void *) = (int (*)(void *))gdip("GdipDeleteBrush");
    if (brush && del) del(brush);
}

API int gdi_fill(int hdc, const rect *r, int brush)
{
    int (*fill)(void *, void *, int, int, int, int) = (int (*)(void *, void *, int, int, int, int))gdip("GdipFillRectangleI");
    void *b = solid(argb(is_brush(brush) ? brush_color[brush & 255] : 0xFFFFFF));
    int ok = fill && b && fill(full(hdc), b, r->left, r->top, r->right - r->left, r->bottom - r->top) == 0;
    release(b);
    return ok;
}

/* Measures (format 0x400, DT_CALCRECT: the rectangle is fitted to the text) or draws UTF-8
 * text at the rectangle's corner, as Mono's text boxes lay text out (typographic, trailing
 * spaces counted). -1 when there is no font or graphics to do it with. */
API int gdi_text(int hdc, const char *text, int count, rect *r, unsigned format)
{
    int (*typographic)(void **) = (int (*)(void **))gdip("GdipStringFormatGetGenericTypographic");
    int (*clone)(void *, void **) = (int (*)(void *, void **))gdip("GdipCloneStringFormat");
    int (*flags)(void *, int) = (int (*)(void *, int))gdip("GdipSetStringFormatFlags");
    int (*delfmt)(void *) = (int (*)(void *))gdip("GdipDeleteStringFormat");
    int (*measure)(void *, const wchar16 *, int, void *, const rectf *, void *, rectf *, int *, int *) =
        (int (*)(void *, const wchar16 *, int, void *, const rectf *, void *, rectf *, int *, int *))gdip("GdipMeasureString");
    int (*draw)(void *, const wchar16 *, int, void *, const rectf *, void *, void *) =
        (int (*)(void *, const wchar16 *, int, void *, const rectf *, void *, void *))gdip("GdipDrawString");
    void *g = full(hdc), *f = full(font), *base = NULL, *sf = NULL;
    if (!g || !f || !typographic || !clone || !flags || !measure || !draw || typographic(&base) || clone(base, &sf)) return -1;
    flags(sf, 0x1000 | 0x4000 | 0x800);   /* NoWrap, NoClip, MeasureTrailingSpaces */
    wchar16 *s = u8_to_u16(text);
    int n = (int)u16len(s), result;
    if (count >= 0 && count < n) n = count;
    rectf layout = { (float)r->left, (float)r->top, 100000.0f, 100000.0f }, box = { 0, 0, 0, 0 };
    if (format & 0x400) {
        int fitted, lines;
        measure(g, s, n, f, &layout, sf, &box, &fitted, &lines);
        r->right = r->left + (int)(box.w + 0.5f);
        float height = box.h;
        int (*font_height)(void *, void *, float *) = (int (*)(void *, void *, float *))gdip("GdipGetFontHeight");
        if (font_height) font_height(f, g, &height);   /* a line's height, as the text boxes space lines */
        r->bottom = r->top + (int)(height + 0.5f);
        result = r->bottom - r->top;
    } else {
        void *b = solid(argb(text_color));
        result = b && draw(g, s, n, f, &layout, sf, b) == 0 ? 1 : -1;
        release(b);
    }
    free(s);
    delfmt(sf);
    return result;
}
