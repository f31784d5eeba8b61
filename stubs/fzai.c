/* Stand-in for the controller's system information item and AI processing items, part of
 * libFZ-VBSupport.so: the data these units work out rather than keep. A SystemInfo unit answers
 * the size and free space of the controller's drive E: (here the file system of the data root).
 * No image is processed. */
#include "fzcore.h"
#include <stdio.h>
#include <sys/statvfs.h>

/* The value of a datum the unit works out, or NULL for a kept datum. */
const char *ai_datum(int u, const char *ident)
{
    static char buf[64];
    const char *item = unit_item(-1, u);
    if (!item || !ident) return NULL;
    if (streqi(item, "SystemInfo") && (streqi(ident, "disk.TotalE") || streqi(ident, "disk.AvailableE"))) {
        struct statvfs st;
        if (statvfs(data_root(), &st) != 0) return "0";
        double bytes = (double)(streqi(ident, "disk.TotalE") ? st.f_blocks : st.f_bavail) * st.f_frsize;
        snprintf(buf, sizeof buf, "%.0f", bytes);
        return buf;
    }
    return NULL;
}
