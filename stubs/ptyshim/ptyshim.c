/* Stand-in for the modem lines of a serial port, for pseudo-terminals (the socat pair that carries
 * the module stand-in, stubs/ModuleStandIn). A pty has no RTS, DTR, CTS or DSR lines, so the
 * modem-line ioctls fail there with ENOTTY, and Mono's SerialPort.Open, which sets DTR and RTS,
 * fails with "Inappropriate ioctl for device". Nor does a pty keep a parity setting: the kernel
 * drops PARENB, glibc's tcsetattr then reports EINVAL, and Open with even or odd parity fails.
 * Loaded with LD_PRELOAD, this library passes every ioctl on; when TIOCMGET, TIOCMSET, TIOCMBIS or
 * TIOCMBIC fails with ENOTTY, it keeps the lines of that descriptor itself: they are set, cleared
 * and read back as on a real port. A tcsetattr that fails only because the parity or character
 * size was not kept succeeds.
 * Built into libptyshim.so beside the assemblies. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>

static int lines[1024];

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, arg);
    if (result == 0 || errno != ENOTTY || fd < 0 || fd >= 1024 || !arg)
        return result;
    int *bits = arg;
    switch (request) {
    case TIOCMGET: *bits = lines[fd]; break;
    case TIOCMSET: lines[fd] = *bits; break;
    case TIOCMBIS: lines[fd] |= *bits; break;
    case TIOCMBIC: lines[fd] &= ~*bits; break;
    default: return result;
    }
    errno = 0;
    return 0;
}

int tcsetattr(int fd, int action, const struct termios *wanted)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    struct termios kept;
    if (!real_tcsetattr)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    int result = real_tcsetattr(fd, action, wanted);
    if (result != 0 && errno == EINVAL && tcgetattr(fd, &kept) == 0
        && ((wanted->c_cflag ^ kept.c_cflag) & ~(tcflag_t)(PARENB | PARODD | CSIZE)) == 0)
        return 0;
    return result;
}
