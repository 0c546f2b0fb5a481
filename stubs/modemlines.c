/* Stand-in for a serial device's modem lines (DTR, RTS, CTS, DSR...), for Mono's SerialPort on a
 * pseudo-terminal such as one end of a socat pair. Loaded with LD_PRELOAD. Where the real ioctl
 * refuses TIOCMGET, TIOCMBIS, TIOCMBIC or TIOCMSET with ENOTTY, as a pty does, it answers them
 * from one set of lines kept in this process. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list args;
    va_start(args, request);
    int *bits = va_arg(args, int *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, bits);
    if (result != -1 || errno != ENOTTY)
        return result;
    switch (request) {
    case TIOCMGET: *bits = lines; return 0;
    case TIOCMBIS: lines |= *bits; return 0;
    case TIOCMBIC: lines &= ~*bits; return 0;
    case TIOCMSET: lines = *bits; return 0;
    }
    return result;
}
