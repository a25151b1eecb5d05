/* Stand-in for the hardware side of a real serial port, which a pseudo-terminal lacks, for
 * Mono's SerialPort. Preloaded (LD_PRELOAD), it lets every call through and steps in only
 * where a pty refuses what a serial port does:
 * - the modem-control lines (DTR, RTS, CTS, ...): where TIOCMGET, TIOCMSET, TIOCMBIS or
 *   TIOCMBIC fail with ENOTTY, it keeps the line state for that descriptor itself;
 * - a custom baud rate divisor (128000, 256000, 1152000 baud): where TIOCGSERIAL or
 *   TIOCSSERIAL fail with ENOTTY, it reports a blank serial_struct and takes the new one;
 * - data bits and parity: a pty always keeps 8 bits and no parity, and glibc's tcsetattr then
 *   reports EINVAL although the other settings were applied; on a pty it succeeds. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <linux/serial.h>
#include <stdarg.h>
#include <string.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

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
    case TIOCGSERIAL: memset(arg, 0, sizeof(struct serial_struct)); break;
    case TIOCSSERIAL: break;
    default: return r;
    }
    return 0;
}

int tcsetattr(int fd, int actions, const struct termios *settings)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    if (!real_tcsetattr)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    int r = real_tcsetattr(fd, actions, settings);
    const char *name = r != 0 && errno == EINVAL ? ttyname(fd) : NULL;
    return name && strncmp(name, "/dev/pts/", 9) == 0 ? 0 : r;
}
