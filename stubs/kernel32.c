/* Stand-in for kernel32 (a Windows DLL) under Mono, built beside the program as libkernel32.so. Linux paths
   have no short form, so GetShortPathNameA gives back the path itself: it returns the length copied, or,
   when the buffer is too small, the size it needs with the terminator. */
#include <string.h>

int GetShortPathNameA(const char *longPath, char *shortPath, int buffer)
{
    int length = strlen(longPath);
    if (length >= buffer)
        return length + 1;
    memcpy(shortPath, longPath, length + 1);
    return length;
}
