/* Stands in for the modem lines (RTS, DTR, CTS...) of a serial port. A pseudo-terminal has none and
   refuses TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC ("Inappropriate ioctl for device"), which makes Mono's
   SerialPort.Open fail. Preloaded (LD_PRELOAD), this lets those requests succeed where the real call
   fails with ENOTTY or EINVAL; everything else goes to the real ioctl unchanged.
   Build: cc -shared -fPIC -o stubs/ptymodem.so stubs/ptymodem.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, req);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real) real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, req, arg);
    if (r < 0 && (errno == ENOTTY || errno == EINVAL) &&
        (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC)) {
        if (req == TIOCMGET) *(int *)arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return r;
}
