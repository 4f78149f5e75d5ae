/*
 * Runs the built FastUserSwitch program under mono and checks that it exits 0 after printing
 * exactly one disconnect line, with server 0 and session -1, the WTS values for the current server
 * and session.
 */
using System.Diagnostics;
using System.IO;
using Xunit;

namespace Apps.Tests
{
    public class FastUserSwitchTests
    {
        [Fact]
        public void DisconnectsTheOwnSessionAndExitsZero()
        {
            var start = new ProcessStartInfo("mono", Path.Combine(Ui.Root, "001_FastUserSwitch/src/bin/Debug/net48/FastUserSwitch.exe"))
            {
                UseShellExecute = false,
                RedirectStandardOutput = true,
            };
            // The loader searches stubs/wtsapi32 first, so the WTS call is served by the library
            // there, whose output the test reads.
            start.EnvironmentVariables["LD_LIBRARY_PATH"] = Path.Combine(Ui.Root, "stubs/wtsapi32");
            using (var program = Process.Start(start))
            {
                string output = program.StandardOutput.ReadToEnd();
                program.WaitForExit();
                Assert.Equal(0, program.ExitCode);
                Assert.Equal("WTSDisconnectSession: server 0, session -1, wait false\n", output);
            }
        }
    }
}
