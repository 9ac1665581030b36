/* Stand-in for the modem control lines (DTR/RTS/CTS...) of a real serial port.
 * A pseudo-terminal has no modem lines, so ioctl TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC fail on it
 * and Mono's SerialPort.Open gives up. Loaded with LD_PRELOAD, this wraps ioctl: when one of those
 * four requests fails on a terminal with ENOTTY or EINVAL, it succeeds instead (TIOCMGET reports
 * no lines set). Every other call goes to the real ioctl unchanged.
 * Build: gcc -shared -fPIC -O2 -o stubs/ptyline/libptyline.so stubs/ptyline/ptyline.c -ldl */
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
    int rc, err;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    rc = real_ioctl(fd, request, arg);
    if (rc == -1 && (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        err = errno;
        if ((err == ENOTTY || err == EINVAL) && isatty(fd)) {
            if (request == TIOCMGET && arg)
                *(int *)arg = 0;
            errno = err;
            return 0;
        }
        errno = err;
    }
    return rc;
}
