/* ttyshim: an LD_PRELOAD library for trying the program on a pseudo-terminal (socat pty pair).
 * Mono's SerialPort sets DTR and RTS when it opens a port; a pty has no modem lines and the
 * ioctl fails with ENOTTY ("Inappropriate ioctl for device"), so the open fails. This wraps
 * ioctl so that the modem-line requests succeed there, TIOCMGET reporting no line set.
 * This C file is the project's one allowed exception to "everything in Visual Basic .NET".
 * Build: gcc -shared -fPIC -o ttyshim.so stubs/ttyshim.c -ldl
 * Use:   LD_PRELOAD=/path/to/ttyshim.so mono Program.exe */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>

int ioctl(int fd, unsigned long request, ...)
{
	static int (*real)(int, unsigned long, ...);
	va_list ap;
	void *arg;
	int r;

	va_start(ap, request);
	arg = va_arg(ap, void *);
	va_end(ap);
	if (!real)
		real = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
	r = real(fd, request, arg);
	if (r == -1 && (errno == ENOTTY || errno == EINVAL) &&
	    (request == TIOCMGET || request == TIOCMSET || request == TIOCMBIS || request == TIOCMBIC)) {
		if (request == TIOCMGET)
			*(int *)arg = 0;
		return 0;
	}
	return r;
}
