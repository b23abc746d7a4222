/* Stand-in for the modem lines of serial hardware, preloaded (LD_PRELOAD) into the program
 * whose ports are the socat ptys of serial-ports. On a pty TIOCMGET and its kin answer ENOTTY,
 * which Mono's SerialPort takes for an error. Where the real ioctl answers so, this keeps DTR
 * and RTS for each file itself and reads them back as a loopback plug wires them: DTR to DSR
 * and CD, RTS to CTS. */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

#define OUTPUTS (TIOCM_DTR | TIOCM_RTS)

static int lines[1024];

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, void *);
    va_list args;
    va_start(args, request);
    void *arg = va_arg(args, void *);
    va_end(args);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
    int result = real_ioctl(fd, request, arg);
    if (result == 0 || errno != ENOTTY || fd < 0 || fd >= 1024)
        return result;
    int *bits = arg;
    switch (request) {
    case TIOCMGET:
        *bits = lines[fd] | (lines[fd] & TIOCM_DTR ? TIOCM_DSR | TIOCM_CD : 0)
                | (lines[fd] & TIOCM_RTS ? TIOCM_CTS : 0);
        return 0;
    case TIOCMSET: lines[fd] = *bits & OUTPUTS; return 0;
    case TIOCMBIS: lines[fd] |= *bits & OUTPUTS; return 0;
    case TIOCMBIC: lines[fd] &= ~*bits; return 0;
    }
    return result;
}
