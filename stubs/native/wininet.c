/* Stand-in for the Windows wininet.dll call InternetGetConnectedState, built as libwininet.so so
 * that Mono loads it for "wininet.dll". Connected means a non-loopback interface is up. */
#include <ifaddrs.h>
#include <net/if.h>
#include <stddef.h>

#define INTERNET_CONNECTION_LAN 0x02

int InternetGetConnectedState(int *flags, int reserved)
{
    struct ifaddrs *list, *i;
    int connected = 0;
    (void)reserved;
    if (getifaddrs(&list) != 0) return 0;
    for (i = list; i; i = i->ifa_next)
        if (i->ifa_addr && (i->ifa_flags & IFF_UP) && !(i->ifa_flags & IFF_LOOPBACK)) connected = 1;
    freeifaddrs(list);
    if (flags) *flags = connected ? INTERNET_CONNECTION_LAN : 0;
    return connected;
}
