/* Stand-in for the one Windows user32.dll call MouseMeter makes, GetCursorPos, so that
 * Mono can run the program on Linux. It reads the pointer's position on the screen from the
 * X server named by $DISPLAY.
 * Build: gcc -shared -fPIC -o libuser32.so user32.c -lX11 */
#include <X11/Xlib.h>

typedef struct { int x; int y; } POINT;

/* Fills *lpPoint with the cursor's screen coordinates; returns nonzero, or 0 when the X
 * server cannot be reached or the pointer is not on its screen. */
long GetCursorPos(POINT *lpPoint)
{
    static Display *display;
    Window root, child;
    int root_x, root_y, win_x, win_y;
    unsigned int mask;

    if (!display)
        display = XOpenDisplay(NULL);
    if (!display || !lpPoint)
        return 0;
    if (!XQueryPointer(display, DefaultRootWindow(display), &root, &child,
                       &root_x, &root_y, &win_x, &win_y, &mask))
        return 0;
    lpPoint->x = root_x;
    lpPoint->y = root_y;
    return 1;
}
