/* Stand-in for the Windows shlwapi.dll function the parts call (as SHLWAPI.DLL): a byte count
 * as text with three significant digits, e.g. "532 bytes", "1.45 KB", "12.3 MB". */
#include "fzcommon.h"
#include <stdint.h>
#include <stdio.h>

API char *StrFormatByteSize64A(int64_t size, char *buffer, unsigned int bufferSize)
{
    static const char *units[] = { "KB", "MB", "GB", "TB", "PB", "EB" };
    char text[32];
    if (size < 1024) snprintf(text, sizeof text, "%lld bytes", (long long)size);
    else {
        double v = size / 1024.0;
        int u = 0;
        while (v >= 1000 && u < 5) { v /= 1024; u++; }
        snprintf(text, sizeof text, v < 10 ? "%.2f %s" : v < 100 ? "%.1f %s" : "%.0f %s", v, units[u]);
    }
    put_u8(buffer, bufferSize, text);
    return buffer;
}
