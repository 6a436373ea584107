/* Stand-in part for the CNC's serial line: an LD_PRELOAD shim for Mono's SerialPort on a
 * pseudo-terminal. A pty refuses the modem-line ioctls (DTR, RTS) that Mono always issues
 * when it opens a port, and the serial ioctls of a baud rate with no Bxxx constant; this lets
 * them succeed, as a 16550 UART would. A pty keeps neither parity nor 7 data bits, and glibc's
 * tcsetattr then fails: the line is set again as 8 bits, no parity. Built by cnc_serial.sh. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <string.h>
#include <sys/ioctl.h>
#include <linux/serial.h>
#include <termios.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int r;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    r = real_ioctl(fd, request, arg);
    if (r == -1 && (request == TIOCMBIS || request == TIOCMBIC || request == TIOCMGET
                    || request == TIOCMSET || request == TIOCGSERIAL || request == TIOCSSERIAL)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        if (request == TIOCGSERIAL) {
            memset(arg, 0, sizeof(struct serial_struct));
            ((struct serial_struct *)arg)->baud_base = 115200;
        }
        return 0;
    }
    return r;
}

int tcsetattr(int fd, int action, const struct termios *t)
{
    static int (*real_tcsetattr)(int, int, const struct termios *);
    struct termios t8;
    int r;

    if (!real_tcsetattr)
        real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
    r = real_tcsetattr(fd, action, t);
    if (r == -1 && errno == EINVAL) {
        t8 = *t;
        t8.c_cflag = (t8.c_cflag & ~(CSIZE | PARENB)) | CS8;
        r = real_tcsetattr(fd, action, &t8);
    }
    return r;
}
