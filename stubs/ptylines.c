/* Shim for the switcher stand-in's pseudo-terminal, preloaded into mono with LD_PRELOAD.
 * Mono 6.8's SerialPort.Open sets the DTR and RTS lines, and Linux refuses the modem-line
 * ioctls on a pseudo-terminal with ENOTTY, so Open throws. Where the real ioctl fails so,
 * TIOCMGET answers the lines remembered here and TIOCMSET, TIOCMBIS and TIOCMBIC update them;
 * every other call goes to the real ioctl. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

static int lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list args;
    int *arg, result;

    va_start(args, request);
    arg = va_arg(args, int *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY) {
        switch (request) {
        case TIOCMGET: *arg = lines; return 0;
        case TIOCMSET: lines = *arg; return 0;
        case TIOCMBIS: lines |= *arg; return 0;
        case TIOCMBIC: lines &= ~*arg; return 0;
        }
    }
    return result;
}
