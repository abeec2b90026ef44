/*
 * Stand-in for the modem lines of a real serial cable, for FenriLia under Mono on Linux.
 * Preloaded (LD_PRELOAD) into the program and the board stand-in: socat's pseudo-terminals have
 * no DTR/RTS lines, so Mono's SerialPort.Open fails with "Inappropriate ioctl for device". This
 * wrapper lets TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC succeed (no lines set) where the device
 * answers ENOTTY, and hands every other ioctl to the C library unchanged.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...) {
    static int (*real)(int, unsigned long, ...);
    va_list list;
    va_start(list, request);
    void *arg = va_arg(list, void *);
    va_end(list);
    if (!real) real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
    int result = real(fd, request, arg);
    if (result == -1 && errno == ENOTTY &&
        (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
        if (request == TIOCMGET) *(int *)arg = 0;
        return 0;
    }
    return result;
}
