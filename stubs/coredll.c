/* Stand-in for the Windows CE coredll.dll (as coredll, coredll.dll, CoreDLL.dll): its window,
 * drawing, counter, message and module functions are those of user32, gdi32 and kernel32
 * (linked libraries, where Mono finds them); the soft input panel is not there to show. */
#include "fzcommon.h"

API int SipShowIM(int flags) { (void)flags; return 0; }
