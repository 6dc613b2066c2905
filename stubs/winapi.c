/* Stand-in for the two Windows DLL functions that Egg Timer Plus calls, for Mono on Linux.
 * Built twice from this one file: as libkernel32.so (GetTickCount, StartHere.vb) and as
 * libwinmm.so (PlaySound, Module1.vb SoundClass). There is no sound device here: PlaySound only
 * writes the name of the file it was asked to play to standard error. */
#include <stdint.h>
#include <stdio.h>
#include <time.h>

/* Milliseconds from a monotonic clock, wrapping as a signed 32-bit count as GetTickCount does. */
int32_t GetTickCount(void)
{
    struct timespec now;
    clock_gettime(CLOCK_MONOTONIC, &now);
    return (int32_t)(uint32_t)((uint64_t)now.tv_sec * 1000u + (uint64_t)now.tv_nsec / 1000000u);
}

/* Mono passes the name as UTF-8 on Linux. Returns nonzero (TRUE) as PlaySound does on success. */
int32_t PlaySound(const char *name, int32_t hmod, int32_t flags)
{
    fprintf(stderr, "PlaySound: %s\n", name ? name : "(null)");
    fflush(stderr);
    return 1;
}
