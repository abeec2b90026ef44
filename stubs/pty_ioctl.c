/*
 * Stand-in for the modem lines of a real serial cable, for FenriLia under Mono on Linux.
 * Preloaded (LD_PRELOAD) into the program and the board stand-in: socat's pseudo-terminals have
 * no DTR/RTS lines and no UART settings, so Mono's SerialPort.Open fails with "Inappropriate ioctl
 * for device". This wrapper lets TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC succeed (no lines set)
 * where the device answers ENOTTY, and TIOCGSERIAL and TIOCSSERIAL too, which Mono uses for a speed
 * with no POSIX constant such as 14400: TIOCGSERIAL gives a UART's baud_base of 115200, and
 * TIOCSSERIAL keeps nothing. Every other ioctl goes to the C library unchanged.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <linux/serial.h>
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
    if (result == -1 && errno == ENOTTY && (request == TIOCGSERIAL || request == TIOCSSERIAL)) {
        if (request == TIOCGSERIAL) *(struct serial_struct *)arg = (struct serial_struct){.baud_base = 115200};
        return 0;
    }
    return result;
}
