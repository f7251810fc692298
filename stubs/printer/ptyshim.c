/* Part of the stand-in for the serial label printer on COM2. socat makes a pseudo-terminal,
 * linked as COM2 in the folder LANVEVIK runs in, and appends what arrives to a file. Mono's
 * SerialPort.Open asks for the modem lines (TIOCMGET, TIOCMBIS, TIOCMBIC, TIOCMSET), which a
 * pseudo-terminal refuses with ENOTTY; loaded with LD_PRELOAD, this answers those requests on a
 * terminal as a printer with its lines up would, and passes every other call through. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, ...);
    va_list args;
    void *arg;
    int rc;

    va_start(args, request);
    arg = va_arg(args, void *);
    va_end(args);
    if (real == NULL)
        real = (int (*)(int, unsigned long, ...)) dlsym(RTLD_NEXT, "ioctl");
    rc = real(fd, request, arg);
    if (rc == -1 && errno == ENOTTY && isatty(fd) &&
        (request == TIOCMGET || request == TIOCMBIS || request == TIOCMBIC || request == TIOCMSET)) {
        if (request == TIOCMGET && arg != NULL)
            *(int *) arg = TIOCM_DTR | TIOCM_RTS | TIOCM_CTS | TIOCM_DSR | TIOCM_CD;
        return 0;
    }
    return rc;
}
