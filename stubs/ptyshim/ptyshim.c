/* Stands in for the modem-control lines of a real serial port (the USB-serial adapters of the
 * Watchport/H sensor and the CAN adapter). LD_PRELOAD library: a pseudo-terminal has no modem
 * lines, so ioctl TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC answers ENOTTY and Mono's SerialPort.Open
 * fails. Where the real call fails with ENOTTY for one of these, report success instead
 * (TIOCMGET: DSR, CTS and CD set). Build: gcc -shared -fPIC -o run/ptyshim.so stubs/ptyshim/ptyshim.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...) = 0;
    va_list ap;
    void *arg;
    int rc;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    rc = real_ioctl(fd, request, arg);
    if (rc == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET && arg)
            *(int *)arg = TIOCM_DSR | TIOCM_CTS | TIOCM_CD;
        errno = 0;
        return 0;
    }
    return rc;
}
