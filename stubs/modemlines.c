/*
 * COM port stand-in, the modem lines: an LD_PRELOAD library for pseudo-terminals.
 * A pty has no DTR or RTS, so TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC answer ENOTTY there and
 * Mono's SerialPort.Open fails. Where the real ioctl answers ENOTTY, this one keeps the bits
 * per descriptor itself and appends each change ("DTR=1 RTS=0") to the file MODEMLINES_LOG names.
 * Build: gcc -shared -fPIC -o modemlines.so modemlines.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <sys/ioctl.h>
#include <unistd.h>

#define MAXFD 1024
static int lines[MAXFD];

static void record(int bits)
{
    const char *path = getenv("MODEMLINES_LOG");
    FILE *f = path ? fopen(path, "a") : NULL;
    if (!f)
        return;
    fprintf(f, "DTR=%d RTS=%d\n", !!(bits & TIOCM_DTR), !!(bits & TIOCM_RTS));
    fclose(f);
}

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    void *arg;
    int rc, *bits;

    va_start(ap, request);
    arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    rc = real_ioctl(fd, request, arg);
    if (rc != -1 || errno != ENOTTY || fd < 0 || fd >= MAXFD)
        return rc;
    bits = arg;
    switch (request) {
    case TIOCMGET: *bits = lines[fd]; return 0;
    case TIOCMSET: lines[fd] = *bits; break;
    case TIOCMBIS: lines[fd] |= *bits; break;
    case TIOCMBIC: lines[fd] &= ~*bits; break;
    default: return rc;
    }
    record(lines[fd]);
    return 0;
}

/* A closed descriptor drops its lines, as a port that is opened again starts low. */
int close(int fd)
{
    static int (*real_close)(int);
    if (!real_close)
        real_close = (int (*)(int))dlsym(RTLD_NEXT, "close");
    if (fd >= 0 && fd < MAXFD)
        lines[fd] = 0;
    return real_close(fd);
}
