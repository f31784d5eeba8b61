/* Stand-in for the controller's FZ-VBSupport2.dll: the calls of FZ-VBSupport.dll that name a
 * core (controller connection) first. There is one core here, so they go to libFZ-VBSupport.so. */
#include "fzcommon.h"

int fzc_option_event(int eventNo, int parameter);
int fzc_memory_info(int kind);

API int RaiseOptionEvent(int coreRANo, int eventNo, int parameter) { (void)coreRANo; return fzc_option_event(eventNo, parameter); }
API int GetMemoryInfo(int coreRANo, int kind) { (void)coreRANo; return fzc_memory_info(kind); }
