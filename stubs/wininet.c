/* Stand-in for the Windows DLL wininet.dll, which is not to be had under Mono.
 * Only InternetCheckConnectionA, the one function API.vb declares: it really tries a TCP
 * connection to the URL's host and port (80 for http, 443 for https when none is given)
 * and answers nonzero when the host is reachable. Built as libwininet.so beside the exe. */
#include <netdb.h>
#include <stdio.h>
#include <string.h>
#include <sys/socket.h>
#include <unistd.h>

int InternetCheckConnectionA(const char *url, unsigned int flags, unsigned int reserved)
{
    char host[256], port[16];
    const char *p, *end;
    struct addrinfo hints, *res, *ai;
    int ok = 0;
    size_t n;

    (void)flags; (void)reserved;
    if (url == NULL) return 0;
    p = strstr(url, "://");
    strcpy(port, strncmp(url, "https", 5) == 0 ? "443" : "80");
    p = p ? p + 3 : url;
    end = p + strcspn(p, ":/?#");
    n = (size_t)(end - p);
    if (n == 0 || n >= sizeof host) return 0;
    memcpy(host, p, n);
    host[n] = '\0';
    if (*end == ':') snprintf(port, sizeof port, "%.*s", (int)strcspn(end + 1, "/?#"), end + 1);

    memset(&hints, 0, sizeof hints);
    hints.ai_socktype = SOCK_STREAM;
    if (getaddrinfo(host, port, &hints, &res) != 0) return 0;
    for (ai = res; ai != NULL && !ok; ai = ai->ai_next) {
        int s = socket(ai->ai_family, ai->ai_socktype, ai->ai_protocol);
        if (s < 0) continue;
        ok = connect(s, ai->ai_addr, ai->ai_addrlen) == 0;
        close(s);
    }
    freeaddrinfo(res);
    return ok;
}
