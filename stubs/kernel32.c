/*
 * Stand-in for the Windows system library kernel32, which this machine lacks. Mono loads it as
 * libkernel32.so for Lib "kernel32". It holds only Sleep, the one function the programs call.
 */
#include <stdint.h>
#include <time.h>

void Sleep(uint32_t ms)
{
    struct timespec t = { ms / 1000, (long)(ms % 1000) * 1000000L };
    nanosleep(&t, NULL);
}
