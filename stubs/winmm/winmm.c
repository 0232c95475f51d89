/* Stand-in for winmm.dll, a Windows DLL not to be had here: exports timeGetTime as the Header module declares it. */
#include <stdint.h>
#include <time.h>

/* Milliseconds of a monotonic clock, as a 32-bit DWORD that wraps as Windows' own does. */
uint32_t timeGetTime(void)
{
    struct timespec now;
    clock_gettime(CLOCK_MONOTONIC, &now);
    return (uint32_t)((uint64_t)now.tv_sec * 1000 + now.tv_nsec / 1000000);
}
