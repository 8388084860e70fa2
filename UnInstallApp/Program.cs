/*
 * Scans the command line for /u=value arguments, ignoring case, and for each one starts
 * msiexec.exe from the system folder with /i and that value in quotes, without waiting for it.
 */
using System;
using System.Diagnostics;

namespace UnInstallApp
{
    class Program
    {
        static void Main(string[] args)
        {
            var arguments = Environment.GetCommandLineArgs();
            foreach (var argument in arguments)
            {
                string[] parts = argument.Split(new char[] { '=' });
                if (parts[0].ToLower() == "/u" && parts.Length > 1)
                {
                    string productCode = parts[1];
                    string sys_root = Environment.GetFolderPath(Environment.SpecialFolder.System);
                    Process p = new Process();
                    p.StartInfo.FileName = sys_root + @"\msiexec.exe";
                    // Quotes are removed from the value so it cannot end the quoted argument
                    // early.
                    p.StartInfo.Arguments = " /i \"" + productCode.Replace("\"", "") + "\"";
                    p.Start();
                }
            }
        }
    }
}
