/* Stand-in for a serial device's modem-control lines (DTR, RTS, CTS...) and UART settings. A
   pseudo-terminal has neither, so Mono's SerialPort.Open() fails on it when it sets DTR, or a
   rate such as 14400 that termios lacks and that it sets as a UART divisor. Loaded with
   LD_PRELOAD, this answers TIOCMGET, TIOCMSET, TIOCMBIS, TIOCMBIC, TIOCGSERIAL and TIOCSSERIAL
   from its own state when the real call fails, and passes every other call through. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <sys/ioctl.h>
#include <stdarg.h>
#include <linux/serial.h>

static int lines;
static struct serial_struct uart = { .baud_base = 115200 };

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = real(fd, request, arg);
    if (result == 0)
        return result;
    switch (request) {
    case TIOCMGET: *(int *)arg = lines; return 0;
    case TIOCMSET: lines = *(int *)arg; return 0;
    case TIOCMBIS: lines |= *(int *)arg; return 0;
    case TIOCMBIC: lines &= ~*(int *)arg; return 0;
    case TIOCGSERIAL: *(struct serial_struct *)arg = uart; return 0;
    case TIOCSSERIAL: uart = *(struct serial_struct *)arg; return 0;
    }
    return result;
}
