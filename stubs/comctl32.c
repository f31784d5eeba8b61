/* Stand-in for the Windows comctl32.dll image-list drag functions the parts declare: there is no
 * drag image to show here, so a drag image is never started. */
#include "fzcommon.h"

API int ImageList_BeginDrag(void *imageList, int track, int dxHotspot, int dyHotspot) { (void)imageList; (void)track; (void)dxHotspot; (void)dyHotspot; return 0; }
API int ImageList_DragEnter(void *hwndLock, int x, int y) { (void)hwndLock; (void)x; (void)y; return 0; }
API int ImageList_DragLeave(void *hwndLock) { (void)hwndLock; return 0; }
API int ImageList_DragMove(int x, int y) { (void)x; (void)y; return 0; }
API void ImageList_EndDrag(void) {}
