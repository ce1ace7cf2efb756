/* Stand-in for Windows' User32.dll: GetLastInputInfo only, for Form_send_photo's idle timer.
   The last input time is the X server's idle time (XScreenSaver extension) taken from now, on the
   clock of Mono's Environment.TickCount (CLOCK_MONOTONIC milliseconds). Built as libUser32.so
   beside the program; Mono finds it for "User32.dll". */
#include <stdint.h>
#include <time.h>
#include <X11/Xlib.h>
#include <X11/extensions/scrnsaver.h>

typedef struct { uint32_t cbSize; uint32_t dwTime; } LASTINPUTINFO;

int GetLastInputInfo(LASTINPUTINFO *plii)
{
    static Display *display;
    XScreenSaverInfo *info;
    struct timespec now;
    int event_base, error_base;
    unsigned long idle;

    if (plii == NULL || plii->cbSize != sizeof(LASTINPUTINFO)) return 0;
    if (display == NULL) display = XOpenDisplay(NULL);
    if (display == NULL || !XScreenSaverQueryExtension(display, &event_base, &error_base)) return 0;
    info = XScreenSaverAllocInfo();
    if (info == NULL) return 0;
    XScreenSaverQueryInfo(display, DefaultRootWindow(display), info);
    idle = info->idle;
    XFree(info);
    clock_gettime(CLOCK_MONOTONIC, &now);
    plii->dwTime = (uint32_t)((uint64_t)now.tv_sec * 1000 + now.tv_nsec / 1000000 - idle);
    return 1;
}
