/* Stand-in: the modem-line ioctls of a serial port, for a pseudo-terminal.
 * Preloaded into Mono (LD_PRELOAD) by the README's commands. Mono's SerialPort sets DTR and RTS
 * with TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC; a pty refuses them with ENOTTY, and then Open,
 * DtrEnable and RtsEnable throw "Inappropriate ioctl for device". A pty has no modem lines: on a
 * terminal that refuses them, these four requests succeed and change nothing (TIOCMGET reports no
 * line set). Every other call is the real ioctl. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <unistd.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int result;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY && isatty(fd) &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        errno = 0;
        return 0;
    }
    return result;
}
