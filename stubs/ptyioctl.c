/* Stand-in for the modem-control lines of a real serial port. The target here is a pseudo-terminal
 * made by socat, and a pty refuses TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC with ENOTTY, so Mono's
 * SerialPort.Open fails ("Inappropriate ioctl for device") when it sets DTR and RTS. Loaded with
 * LD_PRELOAD, this makes just those four requests succeed when the real call fails with ENOTTY
 * (TIOCMGET then reports no lines set); every other call passes through unchanged. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stddef.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (real_ioctl == NULL)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");

    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
