/* Stand-in for kernel32.dll, which Mono cannot load here: Sleep only. */
#include <unistd.h>

void Sleep(int milliseconds)
{
    if (milliseconds > 0)
        usleep((useconds_t)milliseconds * 1000);
}
