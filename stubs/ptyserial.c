/* Stand-in for the modem-control lines of a serial adapter: a pseudo-terminal (socat) has none, and Mono
   sets DTR/RTS when it opens a SerialPort. Loaded with LD_PRELOAD, this answers those ioctls on a pty. */
#include <dlfcn.h>
#include <errno.h>
#include <stdarg.h>
#include <sys/ioctl.h>
int ioctl(int fd, unsigned long req, ...) {
  static int (*real)(int, unsigned long, ...);
  va_list ap; va_start(ap, req); void *arg = va_arg(ap, void *); va_end(ap);
  if (!real) real = dlsym(RTLD_NEXT, "ioctl");
  int r = real(fd, req, arg);
  if (r == -1 && errno == ENOTTY && (req == TIOCMGET || req == TIOCMSET || req == TIOCMBIS || req == TIOCMBIC)) { if (req == TIOCMGET) *(int *)arg = 0; return 0; }
  return r;
}
