/* Stand-in for Windows' desktop compositor (dwmapi.dll), built as bin/libdwmapi.so, where Mono
 * finds it for [DllImport("dwmapi.dll")]. It has only the calls the programs make: composition is
 * reported on (off when DWM_COMPOSITION is 0, as on Windows without it), and extending the glass
 * frame succeeds without drawing anything. */
#include <stdint.h>
#include <stdlib.h>
#include <string.h>

int32_t DwmIsCompositionEnabled(int32_t *enabled)
{
    const char *setting = getenv("DWM_COMPOSITION");
    if (enabled)
        *enabled = !(setting && strcmp(setting, "0") == 0);
    return 0;
}

int32_t DwmExtendFrameIntoClientArea(void *hwnd, const void *margins)
{
    (void)hwnd;
    (void)margins;
    return 0; /* S_OK */
}
