/*
 * Runs UnInstallApp.exe under Mono, with stubs/msiexec/msiexec.sh copied to /msiexec.exe and made
 * executable. It returns the lines of the log file named by MSIEXEC_LOG, which the test reads as
 * one line per installer started.
 */
using System;
using System.Diagnostics;
using System.IO;
using System.Threading;
using Xunit;

namespace CSharpParts.Tests
{
    public class UnInstallAppTests
    {
        private static string[] Run(string arguments)
        {
            string root = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../.."));
            File.Copy(Path.Combine(root, "stubs/msiexec/msiexec.sh"), "/msiexec.exe", true);
            Process.Start("chmod", "+x /msiexec.exe").WaitForExit();
            string log = Path.GetTempFileName();
            var start = new ProcessStartInfo("mono", "UnInstallApp.exe " + arguments)
            {
                UseShellExecute = false,
                WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory,
            };
            // MONO_IOMAP=all lets Mono resolve Windows-style paths, such as ones with backslashes
            // or in another letter case.
            start.EnvironmentVariables["MONO_IOMAP"] = "all";
            start.EnvironmentVariables["MSIEXEC_LOG"] = log;
            using (var program = Process.Start(start)) program.WaitForExit();
            // The program does not wait for the installers it starts.
            Thread.Sleep(1500);
            return File.ReadAllLines(log);
        }

        [Fact]
        public void EveryUninstallSwitchStartsTheInstallerWithItsProduct()
        {
            // Once the command line is parsed, the arguments are /u=a=b, /u="q" and /x=c. The
            // expected lines show product a (the text after its second = is dropped), q without
            // its quotes, and no start for /x. Sorting removes the order in which the installers
            // happened to log.
            string[] starts = Run("/u=a=b \"/u=\\\"q\\\"\" /x=c");
            Array.Sort(starts);
            Assert.Equal(new[] { "/i a", "/i q" }, starts);
        }
    }
}
