/* Stand-in for wininet.dll's InternetCheckConnectionA, declared in src/DLL_WIN_API.vb and used by
 * FNCT_NET.Ck_Inet before the program opens its web pages. It tries a TCP connection to the URL's
 * host and port (the port the URL names, else 443 for https and 80 otherwise) within a short time,
 * and answers nonzero when it connects, 0 when it cannot. */

#include <errno.h>
#include <netdb.h>
#include <poll.h>
#include <stdio.h>
#include <string.h>
#include <strings.h>
#include <sys/socket.h>
#include <unistd.h>

#define TIMEOUT_MS 3000

int InternetCheckConnectionA(const char *url, int flags, int reserved)
{
	char host[256], port[16] = "80";
	const char *p = url, *s;
	struct addrinfo hints, *res, *ai;
	size_t n;
	int ok = 0;

	(void)flags, (void)reserved;
	if (!url)
		return 0;
	if ((s = strstr(p, "://"))) {
		if (s - p == 5 && strncasecmp(p, "https", 5) == 0)
			strcpy(port, "443");
		p = s + 3;
	}
	if (*p == '[') {	/* [IPv6 address] */
		p++;
		n = strcspn(p, "]");
		s = p[n] ? p + n + 1 : p + n;
	} else {
		n = strcspn(p, ":/?#");
		s = p + n;
	}
	if (n == 0 || n >= sizeof host)
		return 0;
	memcpy(host, p, n);
	host[n] = '\0';
	if (*s == ':' && strcspn(s + 1, "/?#") > 0)
		snprintf(port, sizeof port, "%.*s", (int)strcspn(s + 1, "/?#"), s + 1);

	memset(&hints, 0, sizeof hints);
	hints.ai_socktype = SOCK_STREAM;
	if (getaddrinfo(host, port, &hints, &res) != 0)
		return 0;
	for (ai = res; ai && !ok; ai = ai->ai_next) {
		int fd = socket(ai->ai_family, ai->ai_socktype | SOCK_NONBLOCK, ai->ai_protocol);
		struct pollfd pfd;
		int err = 0, r;
		socklen_t len = sizeof err;

		if (fd < 0)
			continue;
		if (connect(fd, ai->ai_addr, ai->ai_addrlen) == 0)
			ok = 1;
		else if (errno == EINPROGRESS) {
			pfd.fd = fd;
			pfd.events = POLLOUT;
			while ((r = poll(&pfd, 1, TIMEOUT_MS)) < 0 && errno == EINTR)
				;
			if (r == 1 && getsockopt(fd, SOL_SOCKET, SO_ERROR, &err, &len) == 0 && err == 0)
				ok = 1;
		}
		close(fd);
	}
	freeaddrinfo(res);
	return ok;
}
