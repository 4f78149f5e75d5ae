/*
 * Disconnects the current Windows session without logging it off, leaving its programs running
 * while another user can sign in.
 */
using System;
using System.Runtime.InteropServices;

namespace Fast_User_Switch
{
    class Program
    {
        private const int WTS_CURRENT_SESSION = -1;
        private static readonly IntPtr WTS_CURRENT_SERVER_HANDLE = IntPtr.Zero;

        [DllImport("wtsapi32.dll", SetLastError = true)]
        private static extern bool WTSDisconnectSession(IntPtr hServer, int sessionId, bool bWait);

        static void Main(string[] args)
        {
            // False for bWait returns without waiting for the disconnect to complete.
            if (!WTSDisconnectSession(WTS_CURRENT_SERVER_HANDLE, WTS_CURRENT_SESSION, false))
            {
                throw new Exception("Fatal error: wtsapi32.dll");
            }
        }
    }
}
