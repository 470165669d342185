/* Stand-in for the one Windows Kernel32 export CheckFX declares (Main.GetTickCount, a VB Long:
   64-bit): milliseconds since the machine started. Built as libKernel32.so by stubs/run. */
#include <time.h>

long long GetTickCount(void)
{
    struct timespec t;
    clock_gettime(CLOCK_MONOTONIC, &t);
    return (long long)t.tv_sec * 1000 + t.tv_nsec / 1000000;
}
