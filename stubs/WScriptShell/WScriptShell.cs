// Stand-in for the WScript.Shell COM object, which this machine lacks. Interaction.CreateObject
// finds this class by its ProgId in the install folder. CreateShortcut gives the shortcut object
// that QuesInst fills in; Save writes the shortcut file at its path with those values, as text.
using System.IO;
using System.Runtime.InteropServices;

namespace WScriptShell
{
    [ProgId("WScript.Shell")]
    public class Shell
    {
        public Shortcut CreateShortcut(string path)
        {
            return new Shortcut(path);
        }
    }

    public class Shortcut
    {
        private readonly string path;

        public Shortcut(string path)
        {
            this.path = path;
        }

        public string TargetPath { get; set; }
        public string IconLocation { get; set; }
        public string WorkingDirectory { get; set; }

        public void Save()
        {
            File.WriteAllText(path, "TargetPath=" + TargetPath + "\nIconLocation=" + IconLocation + "\nWorkingDirectory=" + WorkingDirectory + "\n");
        }
    }
}
