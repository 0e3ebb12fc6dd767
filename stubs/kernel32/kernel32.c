/* Stand-in for kernel32.dll, which Mono on Linux does not have: only Sleep, the one function that
   Project1 declares from it. Project1's App.config maps kernel32.dll to this library. */
#include <errno.h>
#include <time.h>

/* Waits ms milliseconds. */
void Sleep(int ms)
{
    struct timespec left = { ms / 1000, (ms % 1000) * 1000000L };
    while (nanosleep(&left, &left) == -1 && errno == EINTR) {
    }
}
