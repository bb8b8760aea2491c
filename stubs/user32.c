/* Stand-in for the Windows window-manager calls the programs declare from user32, built as
 * bin/libuser32.so, where Mono finds it. Dragging by the client area and the right-click system
 * menu belong to Windows' window manager: here the calls do nothing and return 0, and
 * ReleaseCapture reports success. */
#include <stdint.h>

int32_t SendMessageA(int32_t hwnd, int32_t msg, int32_t wparam, void *lparam)
{
    (void)hwnd; (void)msg; (void)wparam; (void)lparam;
    return 0;
}

int32_t ReleaseCapture(void)
{
    return 1;
}

int32_t GetSystemMenu(void *hwnd, int32_t revert)
{
    (void)hwnd; (void)revert;
    return 0;
}

int32_t TrackPopupMenu(void *menu, int32_t flags, int32_t x, int32_t y, int32_t reserved, void *hwnd, int32_t rect)
{
    (void)menu; (void)flags; (void)x; (void)y; (void)reserved; (void)hwnd; (void)rect;
    return 0;
}
