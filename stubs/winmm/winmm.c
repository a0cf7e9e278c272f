/* Stand-in for the Windows winmm.dll, which Mono can't load: only timeGetTime, the call that
 * CommonDll's Chrono makes, as milliseconds of the monotonic clock. Built into libwinmm.so beside
 * the assemblies, where Mono looks for "winmm.dll". */
#include <stdint.h>
#include <time.h>

uint64_t timeGetTime(void)
{
    struct timespec now;
    clock_gettime(CLOCK_MONOTONIC, &now);
    return (uint64_t)now.tv_sec * 1000u + (uint64_t)(now.tv_nsec / 1000000);
}
