/*
 * Adds or removes a machine-wide Run registry entry that starts DataLoaderScheduler.exe from this
 * program's own folder, chosen by a single SETKEY or DELKEY argument; exit code -1 means a wrong
 * argument count, 1 an error, 0 anything else.
 */
using System;
using System.IO;
using System.Linq;
using System.Reflection;
using Microsoft.Win32;
using Microsoft.VisualBasic;


namespace DLSDRoot
{
    static class Module1
    {
        private const string RunKeyPath = "Software\\Microsoft\\Windows\\CurrentVersion\\Run";
        private const string RunKeyPathWow64 = "Software\\WOW6432Node\\Microsoft\\Windows\\CurrentVersion\\Run";
        private const string RunValueName = "Data Loader Scheduler";

        public static void Main()
    {
            try
            {
                string[] args = Environment.GetCommandLineArgs().Skip(1).ToArray();
                // Exactly one argument is accepted; none or two or more exit with -1.
                if (args.Length == 0 | args.Length > 1)
                {
                    Environment.Exit(-1);
                    return;
                }

                // Upper-casing makes the command case-insensitive, so "setkey" matches SETKEY.
                string command = args[0].ToUpper();
                string architecture = Environment.GetEnvironmentVariable("PROCESSOR_ARCHITEW6432") ?? string.Empty;
                // Windows sets PROCESSOR_ARCHITEW6432 only for a 32-bit process on 64-bit Windows,
                // and that case writes the WOW6432Node path.
                string keyPath = architecture.Contains("64") ? RunKeyPathWow64 : RunKeyPath;

                if (string.Equals(command, "SETKEY", StringComparison.Ordinal))
                {
                    string directory = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location);
                    // CreateSubKey opens the Run key writable, or makes it where the registry lacks it
                    // (Mono's starts empty).
                    RegistryKey runKey = Registry.LocalMachine.CreateSubKey(keyPath);
                    runKey.SetValue(RunValueName, directory + "\\DataLoaderScheduler.exe");
                }
                else if (string.Equals(command, "DELKEY", StringComparison.Ordinal))
                {
                    RegistryKey runKey = Registry.LocalMachine.OpenSubKey(keyPath, true);
                    // A missing key or value throws here, which ends in the message box and exit
                    // code 1.
                    runKey.DeleteValue(RunValueName);
                }

                // Any other command reaches here too and exits 0 without touching the registry.
                Environment.Exit(0);
            }
            catch (Exception e)
            {
                Interaction.MsgBox(e.Message, MsgBoxStyle.OkOnly, "Data Loader");
                Environment.Exit(1);
            }
        }
    } 
}
