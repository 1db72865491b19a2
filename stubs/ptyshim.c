/* Stand-in for a serial port's modem lines, for running without a board. Mono's SerialPort.Open
   sets DTR and RTS with TIOCMGET and TIOCMSET, which a pseudo-terminal refuses with ENOTTY, so the
   program cannot open the pseudo-terminal that stubs/board makes. Preloaded with LD_PRELOAD, this
   ioctl() calls the real one and answers those modem-line requests, when refused so, with success
   (TIOCMGET reporting no lines set). */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list args;
    void *arg;
    int result;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    result = real_ioctl(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        return 0;
    }
    return result;
}
