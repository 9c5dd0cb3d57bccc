/* Stand-in for Windows' wininet.dll (no Windows DLLs here): Mono loads libwininet.so from the
   exe's folder for Declare ... Lib "wininet.dll". InternetGetConnectedState answers from the
   machine's real state: connected when /proc/net/route holds a default route. */
#include <stdio.h>

int InternetGetConnectedState(int *flags, int reserved)
{
    char iface[64];
    unsigned int destination;
    int connected = 0;
    FILE *routes = fopen("/proc/net/route", "r");
    if (routes == NULL)
        return 0;
    fscanf(routes, "%*[^\n]\n");
    while (fscanf(routes, "%63s %x%*[^\n]\n", iface, &destination) == 2)
        if (destination == 0)
            connected = 1;
    fclose(routes);
    if (flags != NULL)
        *flags = connected;
    return connected;
}
