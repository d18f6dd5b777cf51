/*
 * Stand-in for what a serial device's line has and a pseudo-terminal lacks (LD_PRELOAD library).
 *
 * - Modem lines: a pseudo-terminal has none, so the TIOCMGET, TIOCMSET, TIOCMBIS and TIOCMBIC
 *   ioctls that Mono's SerialPort uses fail on it with ENOTTY. This library answers them when the
 *   real call fails that way, as a loopback plug would: DSR and CD follow DTR, CTS follows RTS.
 * - Character format: Linux keeps every pseudo-terminal at 8 bits without parity whatever it is
 *   asked, and the C library then refuses the settings. For a pseudo-terminal, tcsetattr sets the
 *   rest and tcgetattr reads back the data bits and parity that it was given.
 * Every other call, and these ones on a real serial port, go to the C library untouched.
 */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <string.h>
#include <sys/ioctl.h>
#include <sys/stat.h>
#include <sys/sysmacros.h>
#include <termios.h>
#include <unistd.h>

#define PTY_MAJOR_FIRST 136 /* /dev/pts/N */
#define PTY_MAJOR_LAST 143
#define FORMAT (CSIZE | PARENB)
#define MAX_FD 1024

static int lines; /* DTR and RTS as the program has set them */
static struct {
	dev_t device;
	tcflag_t format;
} formats[MAX_FD];

int ioctl(int fd, unsigned long request, ...)
{
	static int (*real_ioctl)(int, unsigned long, ...);
	va_list args;
	void *arg;
	int result;

	va_start(args, request);
	arg = va_arg(args, void *);
	va_end(args);
	if (!real_ioctl)
		real_ioctl = (int (*)(int, unsigned long, ...))dlsym(RTLD_NEXT, "ioctl");
	result = real_ioctl(fd, request, arg);
	if (result != -1 || errno != ENOTTY)
		return result;

	switch (request) {
	case TIOCMGET:
		*(int *)arg = lines;
		if (lines & TIOCM_DTR)
			*(int *)arg |= TIOCM_DSR | TIOCM_CD;
		if (lines & TIOCM_RTS)
			*(int *)arg |= TIOCM_CTS;
		return 0;
	case TIOCMSET:
		lines = *(int *)arg & (TIOCM_DTR | TIOCM_RTS);
		return 0;
	case TIOCMBIS:
		lines |= *(int *)arg & (TIOCM_DTR | TIOCM_RTS);
		return 0;
	case TIOCMBIC:
		lines &= ~*(int *)arg;
		return 0;
	}
	return result;
}

/* The pseudo-terminal behind fd, or 0 for anything else. */
static dev_t pseudo_terminal(int fd)
{
	struct stat st;

	if (fd < 0 || fd >= MAX_FD || fstat(fd, &st) != 0 || !S_ISCHR(st.st_mode))
		return 0;
	if (major(st.st_rdev) < PTY_MAJOR_FIRST || major(st.st_rdev) > PTY_MAJOR_LAST)
		return 0;
	return st.st_rdev;
}

int tcsetattr(int fd, int actions, const struct termios *termios)
{
	static int (*real_tcsetattr)(int, int, const struct termios *);
	dev_t device = pseudo_terminal(fd);
	struct termios accepted = *termios;

	if (!real_tcsetattr)
		real_tcsetattr = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
	if (!device)
		return real_tcsetattr(fd, actions, termios);
	/* The C library refuses settings that do not read back, so the line gets what it keeps. */
	accepted.c_cflag = (accepted.c_cflag & ~FORMAT) | CS8;
	if (real_tcsetattr(fd, actions, &accepted) != 0)
		return -1;
	formats[fd].device = device;
	formats[fd].format = termios->c_cflag & FORMAT;
	return 0;
}

int tcgetattr(int fd, struct termios *termios)
{
	static int (*real_tcgetattr)(int, struct termios *);
	dev_t device = pseudo_terminal(fd);

	if (!real_tcgetattr)
		real_tcgetattr = (int (*)(int, struct termios *))dlsym(RTLD_NEXT, "tcgetattr");
	if (real_tcgetattr(fd, termios) != 0)
		return -1;
	if (device && formats[fd].device == device)
		termios->c_cflag = (termios->c_cflag & ~FORMAT) | formats[fd].format;
	return 0;
}
