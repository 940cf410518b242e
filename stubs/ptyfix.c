/* Stand-in for a serial line's behaviour on a pseudo-terminal, preloaded (LD_PRELOAD) under
 * Mono's SerialPort:
 * - the modem-control lines: ioctl(TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC), which a
 *   pseudo-terminal refuses, are answered as a serial line would: the lines set are kept, and
 *   CTS, DSR and CD read as up;
 * - ReadExisting with nothing waiting: Mono then waits in poll() for as long as the port's
 *   read timeout (by default for ever), where a serial port returns an empty string at once.
 *   An endless wait for input on a pseudo-terminal is answered at once instead.
 * Every other call goes to the real function. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <poll.h>
#include <stdarg.h>
#include <stdio.h>
#include <string.h>
#include <sys/ioctl.h>
#include <unistd.h>

static int lines = TIOCM_DTR | TIOCM_RTS;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real)(int, unsigned long, void *);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real)
        real = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int rc = real(fd, request, arg);
    if (rc == 0 || (errno != ENOTTY && errno != EINVAL))
        return rc;
    switch (request) {
    case TIOCMGET: *(int *)arg = lines | TIOCM_CTS | TIOCM_DSR | TIOCM_CD; return 0;
    case TIOCMSET: lines = *(int *)arg; return 0;
    case TIOCMBIS: lines |= *(int *)arg; return 0;
    case TIOCMBIC: lines &= ~*(int *)arg; return 0;
    }
    return rc;
}

static int is_pty(int fd)
{
    char link[64], target[64];
    snprintf(link, sizeof link, "/proc/self/fd/%d", fd);
    ssize_t n = readlink(link, target, sizeof target - 1);
    return n > 0 && strncmp(target, "/dev/pts/", 9) == 0;
}

int poll(struct pollfd *fds, nfds_t nfds, int timeout)
{
    static int (*real)(struct pollfd *, nfds_t, int);
    if (!real)
        real = (int (*)(struct pollfd *, nfds_t, int))dlsym(RTLD_NEXT, "poll");
    if (nfds != 1 || timeout >= 0 || fds[0].events != POLLIN || !is_pty(fds[0].fd))
        return real(fds, nfds, timeout);
    int rc = real(fds, nfds, 0);
    if (rc == 0) {
        fds[0].revents = POLLIN;
        rc = 1;
    }
    return rc;
}
