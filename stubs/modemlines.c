/* Stand-in for a serial device's modem lines (DTR, RTS, CTS, DSR...), line settings and UART, for
 * Mono's SerialPort on a pseudo-terminal such as one end of a socat pair. Loaded with LD_PRELOAD.
 * Where the real ioctl refuses TIOCMGET, TIOCMBIS, TIOCMBIC or TIOCMSET with ENOTTY, as a pty does,
 * it answers them from one set of lines kept in this process; TIOCGSERIAL and TIOCSSERIAL (the
 * custom baud rates) likewise from one serial_struct, whose baud_base is a 16550 UART's 115200.
 * Where tcsetattr fails with EINVAL because the pty dropped the parity bit it was asked for, it
 * answers 0, as a serial line that keeps the parity bit would. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <string.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <linux/serial.h>

static int lines;
static struct serial_struct serial = { .baud_base = 115200 };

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
    case TIOCGSERIAL: memcpy(bits, &serial, sizeof serial); return 0;
    case TIOCSSERIAL: memcpy(&serial, bits, sizeof serial); return 0;
    }
    return result;
}

int tcsetattr(int fd, int actions, const struct termios *wanted)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    struct termios now;
    if (!real_tcsetattr)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    int result = real_tcsetattr(fd, actions, wanted);
    if (result == -1 && errno == EINVAL && (wanted->c_cflag & PARENB)
        && tcgetattr(fd, &now) == 0 && !(now.c_cflag & PARENB))
        return 0;
    return result;
}
