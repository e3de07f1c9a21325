/*
 * Stand-in for a serial port's modem control lines (RTS, DTR), which these machines
 * have no hardware for. Loaded with LD_PRELOAD under Mono, it wraps libc's ioctl:
 * where the real TIOCMGET or TIOCMSET fails with ENOTTY (as on the pseudo-terminal
 * /dev/ptmx), it keeps the line state itself, so that SerialPort opens and keys.
 * Each change is appended to the file named by MODEMLINES_LOG, one line each:
 * "<monotonic ms> RTS=<0|1> DTR=<0|1>".
 * Build: gcc -shared -fPIC -o libmodemlines.so modemlines.c -ldl
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stdio.h>
#include <stdlib.h>
#include <sys/ioctl.h>
#include <time.h>

static int lines;

int ioctl(int fd, unsigned long request, ...)
{
    static int (*real_ioctl)(int, unsigned long, ...);
    va_list ap;
    va_start(ap, request);
    void *arg = va_arg(ap, void *);
    va_end(ap);
    if (!real_ioctl)
        real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int rc = real_ioctl(fd, request, arg);
    if (rc != -1 || errno != ENOTTY || (request != TIOCMGET && request != TIOCMSET))
        return rc;
    if (request == TIOCMGET) {
        *(int *)arg = lines;
        return 0;
    }
    lines = *(int *)arg;
    const char *path = getenv("MODEMLINES_LOG");
    FILE *log = path ? fopen(path, "a") : NULL;
    if (log) {
        struct timespec now;
        clock_gettime(CLOCK_MONOTONIC, &now);
        fprintf(log, "%lld RTS=%d DTR=%d\n", (long long)now.tv_sec * 1000 + now.tv_nsec / 1000000,
                (lines & TIOCM_RTS) != 0, (lines & TIOCM_DTR) != 0);
        fclose(log);
    }
    return 0;
}
