/* Stand-in for the Windows DLL winmm: only timeGetTime, which Form1 declares from "winmm".
   Built by src/Wiitest20.vbproj into libwinmm.so, where Mono looks for "winmm". */
#include <stdint.h>
#include <time.h>

uint32_t timeGetTime(void)
{
    struct timespec ts;
    clock_gettime(CLOCK_MONOTONIC, &ts);
    return (uint32_t)((uint64_t)ts.tv_sec * 1000u + (uint64_t)ts.tv_nsec / 1000000u);
}
