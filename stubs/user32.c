/* Stand-in for the Windows user32 library, which Mono does not have: only LockWindowUpdate,
   which the program calls around each redraw of the reader. It remembers the locked window
   (one at a time, as in Windows) and answers as Windows does: nonzero when the window was
   locked or the lock released, zero when another window is already locked. */
#include <stdint.h>

static int64_t locked;

int64_t LockWindowUpdate(int64_t hwndLock)
{
    if (hwndLock == 0) {
        locked = 0;
        return 1;
    }
    if (locked != 0 && locked != hwndLock)
        return 0;
    locked = hwndLock;
    return 1;
}
