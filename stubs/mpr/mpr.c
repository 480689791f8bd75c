/*
 * Stand-in for the Windows network-drive manager (mpr.dll: WNetAddConnection2A,
 * WNetCancelConnection2A), built as libmpr.so beside the programs that declare it. No network
 * shares exist here: it records which names this process has connected, so that a second map of
 * a connected local name answers ERROR_DRIVE_ALREADY_IN_USE and an unmap of an unknown name fails
 * with ERROR_NOT_CONNECTED; every other call answers 0.
 */
#include <stdlib.h>
#include <string.h>
#include <strings.h>

#define ERROR_DRIVE_ALREADY_IN_USE 0x55
#define ERROR_NOT_CONNECTED 2250
#define MAX_CONNECTIONS 64

typedef struct {
    int dwScope, dwType, dwDisplayType, dwUsage;
    const char *lpLocalName, *lpRemoteName, *lpComment, *lpProvider;
} NETRESOURCEA;

static char *local_names[MAX_CONNECTIONS], *remote_names[MAX_CONNECTIONS];

static int same(const char *a, const char *b)
{
    return a && b && *a && strcasecmp(a, b) == 0;
}

int WNetAddConnection2A(NETRESOURCEA *res, const char *password, const char *user, int flags)
{
    int free_slot = -1;
    (void)password; (void)user; (void)flags;
    for (int i = 0; i < MAX_CONNECTIONS; i++) {
        if (!remote_names[i]) { if (free_slot < 0) free_slot = i; continue; }
        if (same(local_names[i], res->lpLocalName)) return ERROR_DRIVE_ALREADY_IN_USE;
    }
    if (free_slot >= 0) {
        local_names[free_slot] = strdup(res->lpLocalName ? res->lpLocalName : "");
        remote_names[free_slot] = strdup(res->lpRemoteName ? res->lpRemoteName : "");
    }
    return 0;
}

int WNetCancelConnection2A(const char *name, int flags, int force)
{
    (void)flags; (void)force;
    for (int i = 0; i < MAX_CONNECTIONS; i++) {
        if (remote_names[i] && (same(local_names[i], name) || same(remote_names[i], name))) {
            free(local_names[i]);
            free(remote_names[i]);
            local_names[i] = remote_names[i] = NULL;
            return 0;
        }
    }
    return ERROR_NOT_CONNECTED;
}
