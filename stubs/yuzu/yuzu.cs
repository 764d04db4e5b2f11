// Stand-in for the emulator's yuzu.exe, which can't be had here: a plain window that stays until
// it is closed or killed. It is not shipped; tests and tries pack it into
// Windows-Yuzu-EA-NNNN.7z under yuzu-windows-msvc-early-access\.
using System.Windows.Forms;

static class Yuzu
{
    static void Main()
    {
        Application.Run(new Form { Text = "yuzu" });
    }
}
