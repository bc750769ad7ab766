/*
 * Part of the scanner device's stand-in (the cable): an LD_PRELOAD library for the program's
 * process. Mono's SerialPort sets and reads the modem-control lines (DTR, RTS, CTS, ...) with
 * ioctl TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC. A pseudo-terminal has no modem lines and refuses
 * these with ENOTTY, which makes SerialPort.Open (DtrEnable/RtsEnable) throw. On a pty slave this
 * library makes the four requests succeed, keeping the line bits the program set and reporting
 * CTS, DSR and CD as on. Every other request, and every other file, goes to the real ioctl.
 *
 * Build: gcc -shared -fPIC -O2 -o libptyioctl.so ptyioctl.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>

static int (*real_ioctl)(int, unsigned long, ...);
static int lines = TIOCM_DTR | TIOCM_RTS;

static int is_pty_slave(int fd)
{
    struct stat st;
    /* Unix98 pty slaves (/dev/pts/N) have majors 136 to 143. */
    return fstat(fd, &st) == 0 && S_ISCHR(st.st_mode) &&
           major(st.st_rdev) >= 136 && major(st.st_rdev) <= 143;
}

int ioctl(int fd, unsigned long request, ...)
{
    va_list ap;
    void *arg;
    int rc;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");

    rc = real_ioctl(fd, request, arg);
    if (rc == 0 || (errno != ENOTTY && errno != EINVAL) || !is_pty_slave(fd))
        return rc;

    switch (request) {
    case TIOCMGET:
        if (arg) *(int *)arg = lines | TIOCM_CTS | TIOCM_DSR | TIOCM_CAR;
        return 0;
    case TIOCMSET:
        if (arg) lines = *(int *)arg & (TIOCM_DTR | TIOCM_RTS);
        return 0;
    case TIOCMBIS:
        if (arg) lines |= *(int *)arg & (TIOCM_DTR | TIOCM_RTS);
        return 0;
    case TIOCMBIC:
        if (arg) lines &= ~*(int *)arg;
        return 0;
    default:
        return rc;
    }
}
