/* Stand-in for a serial device's modem lines: a pty has none, so Mono's SerialPort fails to open
   one. Loaded with LD_PRELOAD, this answers the modem-line ioctls as done (no line set). */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (request == TIOCMGET) { *(int *)arg = 0; return 0; }
    if (request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC) return 0;
    static int (*real)(int, unsigned long, void *);
    if (!real) real = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    return real(fd, request, arg);
}
