/* Stand-in for the LED box, a device: preloaded into the program with LD_PRELOAD, it answers the
   modem-control ioctls that a pseudo-terminal refuses with ENOTTY, keeps the RTS and DTR bits, and
   prints each change as the LEDs' state on standard error. Built by stubs/run. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <sys/ioctl.h>

static int lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, void *);
    va_list args;
    va_start(args, request);
    void *arg = va_arg(args, void *);
    va_end(args);
    if (!real)
        real = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int result = real(fd, request, arg);
    if (result != -1 || errno != ENOTTY)
        return result;
    int *bits = arg, before = lines;
    switch (request) {
    case TIOCMGET: *bits = lines; return 0;
    case TIOCMSET: lines = *bits; break;
    case TIOCMBIS: lines |= *bits; break;
    case TIOCMBIC: lines &= ~*bits; break;
    default: return result;
    }
    if ((lines ^ before) & (TIOCM_RTS | TIOCM_DTR))
        fprintf(stderr, "LED 1 (RTS) %s, LED 2 (DTR) %s\n", lines & TIOCM_RTS ? "on" : "off",
                lines & TIOCM_DTR ? "on" : "off");
    return 0;
}
