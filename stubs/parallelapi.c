/* Stand-in for the controller's ParallelAPI.dll (the parallel I/O board): there is no board, so
 * the outputs set are only kept. */
#include "fzcommon.h"

static int control[16], outputs;

API int pioPutCtrl(int kind, int data)
{
    if (kind < 0 || kind >= 16) return -1;
    control[kind] = data;
    return 0;
}

API int pioPutAll(int data) { outputs = data; return 0; }
