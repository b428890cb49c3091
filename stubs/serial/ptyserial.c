/* Stands in for a serial port's modem lines on a pseudo-terminal: preloaded (LD_PRELOAD), it lets the
   modem-line ioctls that a pty refuses succeed, so Mono's SerialPort opens a pty as a serial port. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long req, ...)
{
    static int (*echt)(int, unsigned long, void *);
    va_list ap;
    va_start(ap, req);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!echt) echt = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int r = echt(fd, req, arg);
    if (r < 0 && (errno == ENOTTY || errno == EINVAL) && (req == TIOCMBIS || req == TIOCMBIC || req == TIOCMGET || req == TIOCMSET)) {
        if (req == TIOCMGET) *(int *)arg = TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return r;
}
