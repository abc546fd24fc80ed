/* Stand-in for a serial port's modem-control lines (RTS, DTR, CTS ...).
 * The serial devices (TinyFSK, WinKeyer, a TNC) cannot be had here, so they run on a
 * pseudo-terminal pair made by socat. A pty has no modem-control lines, and Mono's SerialPort
 * sets DTR and RTS when it opens a port, which fails on a pty with ENOTTY. Loaded with
 * LD_PRELOAD, this keeps the lines' state in memory where the device has none, so the port
 * opens; every other ioctl goes to the system unchanged. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines;

int ioctl(int fd, unsigned long req, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, req);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int r = real(fd, req, arg);
    if (r < 0 && errno == ENOTTY && arg) {
        switch (req) {
        case TIOCMGET: *(int *)arg = lines; return 0;
        case TIOCMSET: lines = *(int *)arg; return 0;
        case TIOCMBIS: lines |= *(int *)arg; return 0;
        case TIOCMBIC: lines &= ~*(int *)arg; return 0;
        }
    }
    return r;
}
