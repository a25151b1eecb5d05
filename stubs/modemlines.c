/* Stand-in for the modem-control lines (DTR, RTS, CTS, ...) of a real serial port.
 * A pseudo-terminal has none: TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC fail there with
 * ENOTTY, and Mono's SerialPort.Open() gives up on that. Preloaded (LD_PRELOAD), this
 * library lets every other ioctl through; where one of those four fails with ENOTTY it
 * keeps the line state for that descriptor itself and succeeds. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines[1024];

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int r = real_ioctl(fd, request, arg);
    if (r == 0 || errno != ENOTTY || fd < 0 || fd >= 1024)
        return r;
    int *bits = arg;
    switch (request) {
    case TIOCMGET: *bits = lines[fd]; break;
    case TIOCMSET: lines[fd] = *bits; break;
    case TIOCMBIS: lines[fd] |= *bits; break;
    case TIOCMBIC: lines[fd] &= ~*bits; break;
    default: return r;
    }
    return 0;
}
