/*
 * Stand-in for Windows Terminal Services (wtsapi32.dll), which is not to be had here.
 * Built as libwtsapi32.so, where Mono finds it for DllImport("wtsapi32.dll").
 * It exports WTSDisconnectSession only: it prints the server handle, session and wait flag it
 * was asked to disconnect, and answers TRUE for the local server handle 0 (WTS_CURRENT_SERVER_HANDLE)
 * and FALSE for any other handle, as Windows does for a server handle it does not know.
 * bWait and the answer are Win32 BOOLs (4-byte ints), as .NET marshals bool.
 */
#include <stdio.h>
#include <stdint.h>

int WTSDisconnectSession(void *hServer, int sessionId, int bWait)
{
    printf("WTSDisconnectSession: server %ld, session %d, wait %s\n",
           (long)(intptr_t)hServer, sessionId, bWait ? "true" : "false");
    fflush(stdout);
    return hServer == NULL;
}
