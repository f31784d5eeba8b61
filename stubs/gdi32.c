/* Stand-in for the Windows gdi32.dll functions the parts call (bin/<assembly>.config maps
 * "gdi32" here, as Mono's own configuration maps it to libgdiplus). There is no Windows device
 * context: nothing is drawn; brushes are numbered so that they can be used and deleted. */
#include "fzcommon.h"

static int next_brush = 0x1000, text_color, background_mode = 2;

API int SetTextColor(int hdc, int color) { (void)hdc; int old = text_color; text_color = color; return old; }
API int SetBkMode(int hdc, int mode) { (void)hdc; int old = background_mode; background_mode = mode; return old; }
API int SelectObject(int hdc, int object) { (void)hdc; (void)object; return 0; }
API int DeleteObject(int object) { return object != 0; }
API int CreateSolidBrush(int color) { (void)color; return next_brush++; }
