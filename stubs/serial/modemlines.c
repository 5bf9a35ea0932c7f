/*
 * Stand-in for a serial port's modem-control lines (DTR, RTS, CTS, DSR, CD), preloaded into the
 * program with LD_PRELOAD. A pseudo-terminal has no such lines, and Mono's SerialPort sets DTR and
 * RTS when it opens a port, so it can't open one; with this file, a port whose name links to a
 * pseudo-terminal (such as COM7 -> /dev/pts/3) opens, and what the program writes to it is read at
 * the terminal's other end. Only those line requests that the device refuses are answered: setting
 * a line succeeds, and reading them finds the device ready (DSR, CTS and CD on).
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*device_ioctl)(int, unsigned long, ...);
    va_list args;
    va_start(args, request);
    void *arg = va_arg(args, void *);
    va_end(args);
    if (!device_ioctl) device_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = device_ioctl(fd, request, arg);
    if (result < 0 && (errno == ENOTTY || errno == EINVAL) &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET && arg) *(int *)arg = TIOCM_DSR | TIOCM_CTS | TIOCM_CD;
        return 0;
    }
    return result;
}
