/* Stand-in for the controller's Win32API.dll (as Win32API.dll and win32api.dll): window helpers
 * of the controller's shell. Its other functions (SetWindowPos, IsWindowEnabled, SendMessage,
 * SetWindowLong, CallWindowProc, keybd_event, GetKeyState) are those of user32 (a linked
 * library, where Mono finds them). The owner of a Mono window is not known to native code, so
 * no owner is found and the form keeps its own position. */
#include "fzcommon.h"

API int SetShowInTaskbar(void) { return 0; }

API void *GetOwnerWindow(void *hWnd, int *x, int *y, int *width, int *height)
{
    (void)hWnd;
    *x = *y = *width = *height = 0;
    return NULL;
}

/* The X screen is the one monitor. */
API int GetMonitorInfoFromWindow(void *hWnd, int *left, int *top, int *right, int *bottom)
{
    (void)hWnd;
    *left = *top = 0;
    screen_size(right, bottom);
    return 1;
}
