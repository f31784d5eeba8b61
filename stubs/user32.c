/* Stand-in for the Windows user32.dll functions the parts call (also found under the names
 * User32.dll, and by coredll and Win32API.dll). Mono's own windows are out of reach of native
 * code here, so window calls answer plainly: no message is sent or waiting, no other window is
 * found, a window is enabled and not minimized. Keys (keybd_event) go to the X display through
 * the XTest extension; GetSystemMetrics answers from the X screen. */
#define _GNU_SOURCE
#include "fzcommon.h"
#include <dlfcn.h>
#include <stdint.h>
#include <stdlib.h>
#include <string.h>

typedef struct { int left, top, right, bottom; } rect;

API void DisableProcessWindowsGhosting(void) {}

API intptr_t SendMessage(void *hWnd, unsigned int msg, intptr_t wParam, intptr_t lParam) { (void)hWnd; (void)msg; (void)wParam; (void)lParam; return 0; }
API intptr_t SendMessageA(void *hWnd, unsigned int msg, intptr_t wParam, intptr_t lParam) { return SendMessage(hWnd, msg, wParam, lParam); }
API int PostMessageA(void *hWnd, unsigned int msg, uintptr_t wParam, intptr_t lParam) { (void)hWnd; (void)msg; (void)wParam; (void)lParam; return 0; }
API int PeekMessage(void *msg, intptr_t hWnd, int min, int max, int remove) { (void)msg; (void)hWnd; (void)min; (void)max; (void)remove; return 0; }
API void *FindWindow(const void *className, const void *windowName) { (void)className; (void)windowName; return NULL; }
API int SetWindowPos(void *hWnd, void *after, intptr_t x, intptr_t y, intptr_t cx, intptr_t cy, unsigned int flags) { (void)hWnd; (void)after; (void)x; (void)y; (void)cx; (void)cy; (void)flags; return 1; }
API int SetForegroundWindow(void *hWnd) { return hWnd != NULL; }
API int ShowWindowAsync(void *hWnd, int nCmdShow) { (void)nCmdShow; return hWnd != NULL; }
API int IsIconic(void *hWnd) { (void)hWnd; return 0; }
API int IsWindow(void *hWnd) { return hWnd != NULL; }
API int IsWindowEnabled(void *hWnd) { (void)hWnd; return 1; }
API int GetWindowLong(void *hWnd, int index) { (void)hWnd; (void)index; return 0; }
API intptr_t SetWindowLong(void *hWnd, int index, intptr_t value) { (void)hWnd; (void)index; (void)value; return 0; }
/* The 64-bit window procedure slot: no window is subclassed here, so there is no old procedure. */
API intptr_t GetWindowLongPtr(void *hWnd, int index) { (void)hWnd; (void)index; return 0; }
API intptr_t SetWindowLongPtr(void *hWnd, int index, intptr_t value) { (void)hWnd; (void)index; (void)value; return 0; }
API void *SetCapture(void *hWnd) { (void)hWnd; return NULL; }
API int ReleaseCapture(void) { return 1; }
API int CallWindowProc(void *proc, void *hWnd, unsigned int msg, uintptr_t wParam, intptr_t lParam) { (void)proc; (void)hWnd; (void)msg; (void)wParam; (void)lParam; return 0; }
API int HideCaret(void *hWnd) { (void)hWnd; return 1; }
API void *GetDesktopWindow(void) { return NULL; }
API int GetCaretPos(int *point) { point[0] = point[1] = 0; return 1; }
API int InvalidateRect(intptr_t hWnd, const rect *r, int erase) { (void)hWnd; (void)r; (void)erase; return 1; }
API int EnableMenuItem(void *hMenu, int item, int enable) { (void)hMenu; (void)item; (void)enable; return -1; }
API int GetMenuItemCount(void *hMenu) { (void)hMenu; return -1; }
API int GetMenuItemID(void *hMenu, int pos) { (void)hMenu; (void)pos; return -1; }
API int64_t GetScrollInfo(int64_t hWnd, int64_t bar, void *info) { (void)hWnd; (void)bar; (void)info; return 0; }
API int64_t SetScrollInfo(int64_t hWnd, int64_t bar, void *info, int redraw) { (void)hWnd; (void)bar; (void)info; (void)redraw; return 0; }
API int BeginPaint(intptr_t hWnd, void *paint) { (void)hWnd; (void)paint; return 0; }
API int EndPaint(intptr_t hWnd, void *paint) { (void)hWnd; (void)paint; return 1; }
/* Drawing is gdi32's (the stand-in beside this one): FillRect and DrawText draw through it. */
static void *gdi(const char *name)
{
    static void *lib;
    if (!lib) { char *f = xprintf("%slibgdi32.so", app_dir()); lib = dlopen(f, RTLD_NOW); free(f); }
    return lib ? dlsym(lib, name) : NULL;
}

API int FillRect(intptr_t hdc, const rect *r, intptr_t brush)
{
    int (*fill)(int, const rect *, int) = (int (*)(int, const rect *, int))gdi("gdi_fill");
    if (fill) fill((int)hdc, r, (int)brush);
    return 1;
}

/* Through gdi32; without a font there, nothing is drawn and with DT_CALCRECT the rectangle is
 * fitted to the text (8 x 16 per character). */
/* Mono copies a Declare's ByVal String back from its UTF-8 buffer, as many bytes as the string
 * had characters: the buffer's text is made ASCII ('?' for the others) so that this is whole. */
static void ascii_copy_back(char *text)
{
    char *out = text;
    for (const char *c = text; *c; c++)
        if ((*c & 0xC0) != 0x80) *out++ = (*c & 0x80) ? '?' : *c;
    while (out < text + strlen(text)) *out++ = '?';
}

API int DrawText(intptr_t hdc, char *text, int count, rect *r, unsigned int format)
{
    int (*draw)(int, const char *, int, rect *, unsigned) = (int (*)(int, const char *, int, rect *, unsigned))gdi("gdi_text");
    int drawn = draw ? draw((int)hdc, text, count, r, format) : -1;
    if (text) ascii_copy_back(text);
    if (drawn >= 0) return drawn;
    int lines = 1, width = 0, longest = 0;
    for (const char *c = text ? text : ""; *c && count != 0; c++, count--) {
        if (*c == '\n') { lines++; width = 0; continue; }
        if ((*c & 0xC0) != 0x80 && ++width > longest) longest = width;
    }
    if (format & 0x400) { r->right = r->left + longest * 8; r->bottom = r->top + lines * 16; }
    return lines * 16;
}

API int GetSystemMetrics(int index)
{
    int w, h;
    screen_size(&w, &h);
    switch (index) {
    case 0: case 78: return w;
    case 1: case 79: return h;
    case 80: return 1;
    default: return 0;
    }
}

/* ---- keys ---- */

static unsigned char key_down[256];

static unsigned long keysym(int vk)
{
    static const struct { int vk; unsigned long sym; } keys[] = {
        { 0x08, 0xFF08 }, { 0x09, 0xFF09 }, { 0x0D, 0xFF0D }, { 0x10, 0xFFE1 }, { 0x11, 0xFFE3 }, { 0x12, 0xFFE9 },
        { 0x14, 0xFFE5 }, { 0x1B, 0xFF1B }, { 0x20, 0x20 }, { 0x21, 0xFF55 }, { 0x22, 0xFF56 }, { 0x23, 0xFF57 },
        { 0x24, 0xFF50 }, { 0x25, 0xFF51 }, { 0x26, 0xFF52 }, { 0x27, 0xFF53 }, { 0x28, 0xFF54 }, { 0x2D, 0xFF63 },
        { 0x2E, 0xFFFF }, { 0x6A, 0xFFAA }, { 0x6B, 0xFFAB }, { 0x6D, 0xFFAD }, { 0x6E, 0xFFAE }, { 0x6F, 0xFFAF },
        { 0xBA, ';' }, { 0xBB, '=' }, { 0xBC, ',' }, { 0xBD, '-' }, { 0xBE, '.' }, { 0xBF, '/' }, { 0xC0, '`' },
        { 0xDB, '[' }, { 0xDC, '\\' }, { 0xDD, ']' }, { 0xDE, '\'' },
    };
    if ((vk >= '0' && vk <= '9')) return vk;
    if (vk >= 'A' && vk <= 'Z') return vk + 32;
    if (vk >= 0x60 && vk <= 0x69) return 0xFFB0 + vk - 0x60;
    if (vk >= 0x70 && vk <= 0x7B) return 0xFFBE + vk - 0x70;
    for (size_t i = 0; i < sizeof keys / sizeof keys[0]; i++)
        if (keys[i].vk == vk) return keys[i].sym;
    return 0;
}

/* Flag 2 (KEYEVENTF_KEYUP) releases the key. */
API void keybd_event(unsigned char vk, unsigned char scan, int flags, int extra)
{
    (void)scan; (void)extra;
    int up = (flags & 2) != 0;
    key_down[vk] = !up;
    void *dpy = x_display();
    unsigned char (*code)(void *, unsigned long) = (unsigned char (*)(void *, unsigned long))x_sym("libX11.so.6", "XKeysymToKeycode");
    int (*fake)(void *, unsigned int, int, unsigned long) = (int (*)(void *, unsigned int, int, unsigned long))x_sym("libXtst.so.6", "XTestFakeKeyEvent");
    int (*flush)(void *) = (int (*)(void *))x_sym("libX11.so.6", "XFlush");
    unsigned long sym = keysym(vk);
    if (!dpy || !code || !fake || !flush || !sym) return;
    fake(dpy, code(dpy, sym), !up, 0);
    flush(dpy);
}

/* Down keys (from keybd_event) answer with the high bit set. */
API short GetKeyState(short vk) { return key_down[vk & 0xFF] ? (short)0x8000 : 0; }
