/* Stand-in for the modem lines of the radio's serial port (LD_PRELOAD into mono).
 * A pseudo-terminal has no modem lines, so TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC fail there with
 * ENOTTY. Where they do, this answers them: DTR/RTS are kept as set, and CTS is read from the
 * state file the stand-in radio writes ('1' = high = run mode), named by RADIO_CTS_FILE
 * (default radio.cts in the working folder).
 * Mono's SerialPort.Read waits for input even when asked for 0 bytes, where .NET returns at once,
 * and the program reads 0 bytes whenever nothing came; so a wait for input on such a port ends
 * at once, and the read that follows gets what is there (0 bytes if nothing).
 * Build: gcc -shared -fPIC -o stubs/modemlines.so stubs/modemlines.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <poll.h>
#include <stdarg.h>
#include <stdlib.h>
#include <sys/ioctl.h>
#include <unistd.h>

static int lines = 0;
static int (*real_ioctl)(int, unsigned long, void *);

int ioctl(int fd, unsigned long req, ...)
{
	va_list ap;
	va_start(ap, req);
	void *arg = va_arg(ap, void *);
	va_end(ap);
	if (!real_ioctl)
		real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
	int r = real_ioctl(fd, req, arg);
	if (r != -1 || errno != ENOTTY)
		return r;
	int *v = arg;
	const char *path = getenv("RADIO_CTS_FILE");
	char c = '0';
	int f;
	switch (req) {
	case TIOCMGET:
		f = open(path ? path : "radio.cts", O_RDONLY);
		if (f >= 0) {
			read(f, &c, 1);
			close(f);
		}
		*v = lines | (c == '1' ? TIOCM_CTS : 0);
		return 0;
	case TIOCMSET: lines = *v & (TIOCM_DTR | TIOCM_RTS); return 0;
	case TIOCMBIS: lines |= *v & (TIOCM_DTR | TIOCM_RTS); return 0;
	case TIOCMBIC: lines &= ~*v; return 0;
	}
	errno = ENOTTY;
	return r;
}

int poll(struct pollfd *p, nfds_t n, int ms)
{
	static int (*real)(struct pollfd *, nfds_t, int);
	int e = errno, x;
	if (!real)
		real = (int (*)(struct pollfd *, nfds_t, int))dlsym(RTLD_NEXT, "poll");
	if (!real_ioctl)
		real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
	/* a port without modem lines: a terminal whose TIOCMGET fails, not a pseudo-terminal master */
	if (n == 1 && p->events == POLLIN && isatty(p->fd) && real_ioctl(p->fd, TIOCMGET, &x) == -1
	    && real_ioctl(p->fd, TIOCGPTN, &x) == -1) {
		errno = e;
		p->revents = POLLIN;
		return 1;
	}
	errno = e;
	return real(p, n, ms);
}
