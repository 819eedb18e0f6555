/* Stand-in for iphlpapi.dll (SendARP) and wsock32.dll (inet_addr), which Mono does not have.
   Built with gcc by src/CMAoD2009.vbproj (not on Windows) as libiphlpapi.so and libwsock32.so
   beside the program. inet_addr is the C library's own: Mono finds it through this library's
   link to libc. */
#include <stdio.h>
#include <arpa/inet.h>

/* DWORD SendARP(IPAddr DestIP, IPAddr SrcIP, PVOID pMacAddr, PULONG PhyAddrLen): the MAC that
   this machine's ARP table (/proc/net/arp) holds for DestIP (network byte order), or an error
   code and no bytes when it holds none. SrcIP is not used. */
unsigned int SendARP(unsigned int DestIP, unsigned int SrcIP, unsigned char *pMacAddr, unsigned int *PhyAddrLen)
{
    char line[256], ip[64], hw[64];
    unsigned int flags, b[6];
    int i;
    FILE *f;
    if (pMacAddr == NULL || PhyAddrLen == NULL) return 87;   /* ERROR_INVALID_PARAMETER */
    if (*PhyAddrLen < 6) return 111;                         /* ERROR_BUFFER_OVERFLOW */
    f = fopen("/proc/net/arp", "r");
    if (f == NULL) return 31;                                /* ERROR_GEN_FAILURE */
    while (fgets(line, sizeof line, f) != NULL) {
        /* IP address, HW type, Flags (0x2: complete), HW address, Mask, Device */
        if (sscanf(line, "%63s %*s %x %63s", ip, &flags, hw) == 3 && (flags & 2) && inet_addr(ip) == DestIP
            && sscanf(hw, "%x:%x:%x:%x:%x:%x", &b[0], &b[1], &b[2], &b[3], &b[4], &b[5]) == 6) {
            fclose(f);
            for (i = 0; i < 6; i++) pMacAddr[i] = (unsigned char)b[i];
            *PhyAddrLen = 6;
            return 0;
        }
    }
    fclose(f);
    return 67;                                               /* ERROR_BAD_NET_NAME: no answer */
}
