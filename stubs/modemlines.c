/* Stand-in for the modem lines of the radio's serial port (LD_PRELOAD into mono).
 * A pseudo-terminal has no modem lines, so TIOCMGET/TIOCMSET/TIOCMBIS/TIOCMBIC fail there with
 * ENOTTY. Where they do, this answers them: DTR/RTS are kept as set, and CTS is read from the
 * state file the stand-in radio writes ('1' = high = run mode), named by RADIO_CTS_FILE
 * (default radio.cts in the working folder).
 * Mono's SerialPort.Read waits for input even when asked for 0 bytes, where .NET returns at once,
 * and the program reads 0 bytes whenever nothing came; so a wait for input on such a port ends
 * at once, and the read that follows gets what is there (0 bytes if nothing).
 * A pseudo-terminal holds at most 4095 unread bytes, where a serial driver takes a long reply whole:
 * so FIONREAD on such a port first moves what is there into a buffer, and reads and input flushes
 * take from that buffer. An output flush there keeps what was written, as a UART has sent it by
 * then, where the pseudo-terminal would drop what the radio has not read yet.
 * Build: gcc -shared -fPIC -o stubs/modemlines.so stubs/modemlines.c -ldl */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <fcntl.h>
#include <poll.h>
#include <stdarg.h>
#include <stdlib.h>
#include <string.h>
#include <sys/ioctl.h>
#include <termios.h>
#include <unistd.h>

static int lines = 0;
static int (*real_ioctl)(int, unsigned long, void *);
static ssize_t (*real_read)(int, void *, size_t);
static char held[1 << 18];
static int nheld = 0, held_fd = -1;

/* a port without modem lines: a terminal whose TIOCMGET fails, not a pseudo-terminal master */
static int plain_port(int fd)
{
	int x, e = errno, r;
	if (!real_ioctl)
		real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
	r = isatty(fd) && real_ioctl(fd, TIOCMGET, &x) == -1 && real_ioctl(fd, TIOCGPTN, &x) == -1;
	errno = e;
	return r;
}

ssize_t read(int fd, void *b, size_t n)
{
	if (!real_read)
		real_read = (ssize_t (*)(int, void *, size_t))dlsym(RTLD_NEXT, "read");
	if (fd != held_fd || !nheld)
		return real_read(fd, b, n);
	if (n > nheld)
		n = nheld;
	memcpy(b, held, n);
	memmove(held, held + n, nheld -= n);
	return n;
}

int tcflush(int fd, int q)
{
	static int (*real)(int, int);
	if (!real)
		real = (int (*)(int, int))dlsym(RTLD_NEXT, "tcflush");
	if (fd == held_fd && q != TCOFLUSH)
		nheld = 0;
	if (q == TCOFLUSH && plain_port(fd))
		return 0;
	return real(fd, q);
}

int ioctl(int fd, unsigned long req, ...)
{
	va_list ap;
	va_start(ap, req);
	void *arg = va_arg(ap, void *);
	va_end(ap);
	if (!real_ioctl)
		real_ioctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
	int r = real_ioctl(fd, req, arg), x, e = errno;
	int *v = arg;
	if (req == FIONREAD && r == 0 && plain_port(fd)) {
		if (!real_read)
			real_read = (ssize_t (*)(int, void *, size_t))dlsym(RTLD_NEXT, "read");
		if (fd != held_fd)
			nheld = 0, held_fd = fd;
		if (*v > (int)sizeof held - nheld)
			*v = sizeof held - nheld;
		if (*v > 0 && (x = real_read(fd, held + nheld, *v)) > 0)
			nheld += x;
		errno = e;
		*v = nheld;
		return 0;
	}
	errno = e;
	if (r != -1 || errno != ENOTTY)
		return r;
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
	if (!real)
		real = (int (*)(struct pollfd *, nfds_t, int))dlsym(RTLD_NEXT, "poll");
	if (n == 1 && p->events == POLLIN && plain_port(p->fd)) {
		p->revents = POLLIN;
		return 1;
	}
	return real(p, n, ms);
}
