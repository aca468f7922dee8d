/* Stand-in for the RS-232 modem-control lines of a real serial port, for runs on a pty.
   Preloaded by stubs/serial/run: a pty refuses TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC
   (ENOTTY), so their line state is kept here, and each change of DTR or RTS, and each break,
   is printed as one line on standard error. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <sys/ioctl.h>
#include <termios.h>

static int lines;

static void show(int before)
{
    if ((before ^ lines) & TIOCM_DTR) fprintf(stderr, "DTR %s\n", lines & TIOCM_DTR ? "on" : "off");
    if ((before ^ lines) & TIOCM_RTS) fprintf(stderr, "RTS %s\n", lines & TIOCM_RTS ? "on" : "off");
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, void *);
    va_list args;
    va_start(args, request);
    int *arg = va_arg(args, int *);
    va_end(args);
    if (!real) real = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int result = real(fd, request, arg);
    if (result != -1 || errno != ENOTTY) return result;
    int before = lines;
    switch (request) {
    case TIOCMGET: *arg = lines; return 0;
    case TIOCMSET: lines = *arg; break;
    case TIOCMBIS: lines |= *arg; break;
    case TIOCMBIC: lines &= ~*arg; break;
    default: return result;
    }
    show(before);
    return 0;
}

int tcsendbreak(int fd, int duration)
{
    static int (*real)(int, int);
    if (!real) real = (int (*)(int, int))dlsym(RTLD_NEXT, "tcsendbreak");
    fprintf(stderr, "break\n");
    return real(fd, duration);
}
