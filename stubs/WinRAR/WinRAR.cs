// Stand-in for WinRAR.exe, which this machine lacks. It takes the one command that the programs
// give it, x "archive" "dest\" (paths with \), and hands the extraction to p7zip's 7z, which
// extracts the whole archive, folders included, into dest.
using System;
using System.Diagnostics;
using System.IO;

static class WinRAR
{
    static int Main(string[] args)
    {
        if (args.Length != 3 || args[0] != "x")
        {
            Console.Error.WriteLine("usage: WinRAR x \"archive\" \"dest\\\"");
            return 2;
        }
        string archive = args[1].Replace('\\', Path.DirectorySeparatorChar);
        string dest = args[2].Replace('\\', Path.DirectorySeparatorChar).TrimEnd(Path.DirectorySeparatorChar);
        var start = new ProcessStartInfo("7z", "x -y \"-o" + dest + "\" \"" + archive + "\"") { UseShellExecute = false };
        using (var sevenZip = Process.Start(start))
        {
            sevenZip.WaitForExit();
            return sevenZip.ExitCode;
        }
    }
}
