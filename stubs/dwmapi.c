/* Stand-in for Windows' desktop compositor (dwmapi.dll), built as bin/libdwmapi.so, where Mono
 * finds it for [DllImport("dwmapi.dll")]. It has only the calls the programs make: composition is
 * reported on, and extending the glass frame succeeds without drawing anything. */
#include <stdint.h>

int32_t DwmIsCompositionEnabled(int32_t *enabled)
{
    if (enabled)
        *enabled = 1;
    return 0;
}

int32_t DwmExtendFrameIntoClientArea(void *hwnd, const void *margins)
{
    (void)hwnd;
    (void)margins;
    return 0; /* S_OK */
}
