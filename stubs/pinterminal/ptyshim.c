/* Part of the stand-in for the CCV PIN terminal (stubs/pinterminal): an LD_PRELOAD shim that lets
 * Mono's SerialPort open a pseudo-terminal. A pty has no modem lines, so the modem-line ioctls
 * (TIOCMGET, TIOCMSET, TIOCMBIS, TIOCMBIC) fail there with ENOTTY; where the real call fails so, this
 * shim keeps the lines in a variable of the process and answers from it. A pty also ignores the
 * character size and parity (7E1), and the C library's tcsetattr then reports EINVAL: on a pty the
 * shim takes that as done. Every other call goes on unchanged to the C library.
 * Build: mkdir -p stubs/pinterminal/bin && gcc -shared -fPIC -o stubs/pinterminal/bin/ptyshim.so stubs/pinterminal/ptyshim.c -ldl
 * Use:   LD_PRELOAD=$PWD/stubs/pinterminal/bin/ptyshim.so mono ... */
#define _GNU_SOURCE
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <stddef.h>
#include <sys/ioctl.h>
#include <termios.h>

static int (*varIoctl)(int, unsigned long, void *);
static int varModemLines = TIOCM_DSR | TIOCM_CTS | TIOCM_CD;

int ioctl(int fd, unsigned long request, ...)
{
	va_list lokArgs;
	va_start(lokArgs, request);
	void *lokArg = va_arg(lokArgs, void *);
	va_end(lokArgs);
	if (!varIoctl)
		varIoctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
	int lokResult = varIoctl(fd, request, lokArg);
	if (lokResult != -1 || errno != ENOTTY || lokArg == NULL)
		return lokResult;
	switch (request) {
	case TIOCMGET: *(int *)lokArg = varModemLines; break;
	case TIOCMSET: varModemLines = *(int *)lokArg; break;
	case TIOCMBIS: varModemLines |= *(int *)lokArg; break;
	case TIOCMBIC: varModemLines &= ~*(int *)lokArg; break;
	default: return lokResult;
	}
	return 0;
}

int tcsetattr(int fd, int optional_actions, const struct termios *termios_p)
{
	static int (*lokReal)(int, int, const struct termios *);
	int lokLines;
	if (!lokReal)
		lokReal = (int (*)(int, int, const struct termios *))dlsym(RTLD_NEXT, "tcsetattr");
	if (!varIoctl)
		varIoctl = (int (*)(int, unsigned long, void *))dlsym(RTLD_NEXT, "ioctl");
	int lokResult = lokReal(fd, optional_actions, termios_p);
	if (lokResult == -1 && errno == EINVAL && varIoctl(fd, TIOCMGET, &lokLines) == -1 && errno == ENOTTY)
		return 0;
	return lokResult;
}
