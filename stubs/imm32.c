/* Stand-in for the Windows imm32.dll functions the parts declare: there is no input method
 * editor here, so no window has an input context and none is open. */
#include "fzcommon.h"
#include <stdint.h>

API uint64_t ImmGetContext(void *hWnd) { (void)hWnd; return 0; }
API int ImmGetOpenStatus(uint64_t context) { (void)context; return 0; }
