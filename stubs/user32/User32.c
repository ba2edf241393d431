/* Stand-in for Windows' User32.dll, loaded by Mono as libUser32.so from LD_LIBRARY_PATH. The window
   system is not driven from here: each call moves nothing, is logged to standard error and returns 0. */
#include <stdio.h>
#include <stdint.h>

int32_t ReleaseCapture(void)
{
    fprintf(stderr, "ReleaseCapture\n");
    return 0;
}

int64_t SendMessageA(void *hWnd, int32_t wMsg, int32_t wParam, int32_t lParam)
{
    fprintf(stderr, "SendMessageA msg=0x%X wParam=%d\n", (unsigned)wMsg, wParam);
    return 0;
}
