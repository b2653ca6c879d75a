/*
 * Stand-in for the modem-control lines of a real serial port. The unit stand-in is reached
 * through a pty (socat), and a pty refuses the DTR/RTS ioctls that Mono's SerialPort.Open makes.
 * LD_PRELOAD this into the program: TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC that fail succeed instead
 * (TIOCMGET answers 0); every other call goes to the real ioctl.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list ap;
    void *arg;
    int ret;
    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    ret = real_ioctl(fd, request, arg);
    if (ret < 0 && (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET)
            *(int *)arg = 0;
        ret = 0;
    }
    return ret;
}
