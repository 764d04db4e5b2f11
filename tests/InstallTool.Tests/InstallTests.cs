/*
 * Drives Form1's install wizard in-process by clicking its buttons, and each test starts from the
 * wizard that the constructor opens. Choose fills in the package, firmware and folder pages in
 * that order. Confirm then answers the QuesInst dialog and gathers any message texts in said,
 * which each test asserts on. A successful install is checked through the files under the chosen
 * folder, the desktop shortcut, the per-version key under SOFTWARE\YuzuTool, and Form1 ending
 * visible and enabled. Refusals are checked for an unreadable firmware archive, a misnamed
 * package, a registered version and an occupied target folder.
 */
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;
using Microsoft.Win32;
using Xunit;
using Yuzu_Install_Tool;
using Yuzu_Install_Tool.My;

namespace InstallTool.Tests
{
    /// <summary>The install wizard: package, firmware, folder, then QuesInst.</summary>
    public class InstallTests : Gui
    {
        /// <summary>
        /// The form that MyProject.Forms hands out; every click and assertion in a test goes
        /// through this same instance.
        /// </summary>
        private readonly Form1 form1 = MyProject.Forms.Form1;
        /// <summary>
        /// Message texts and notes gathered during one test; the first test asserts it stays empty,
        /// meaning the install raised nothing.
        /// </summary>
        private readonly List<string> said = new List<string>();

        public InstallTests()
        {
            // Button1 is clicked only after Show, so each test begins on the wizard's first page.
            form1.Show();
            form1.Button1.PerformClick();
        }

        /// <summary>
        /// Packs one NCA file into registered-13.2.1.zip; after a successful install the first test
        /// finds that file under user\nand\system\Contents\registered.
        /// </summary>
        private string Firmware()
        {
            Directory.CreateDirectory(Path.Combine(Work, "fw"));
            File.WriteAllText(Path.Combine(Work, "fw", "0100000000000809.nca"), "firmware");
            Pack(Path.Combine(Work, "registered-13.2.1.zip"), Path.Combine(Work, "fw"), "0100000000000809.nca");
            return Path.Combine(Work, "registered-13.2.1.zip");
        }

        /// <summary>Walks the wizard's tabs with the given choices up to the install button.</summary>
        private void Choose(string package, string firmware, string folder)
        {
            // Each PickFile or PickFolder call comes just before the button that reads its choice,
            // so the order of these calls must be kept.
            PickFile(package);
            form1.Button5.PerformClick();
            form1.Button6.PerformClick();
            PickFile(firmware);
            form1.Button9.PerformClick();
            form1.Button7.PerformClick();
            PickFolder(folder);
            form1.Button10.PerformClick();
        }

        /// <summary>Installs from QuesInst ("心已"), which closes itself; a refusal is noted, then
        /// "不" clicked. A QuesInst that 心已 only hid, leaving the main window disabled, is noted
        /// and closed.</summary>
        private void Confirm()
        {
            // The callback is set up before Button11 is clicked, so it receives the QuesInst that
            // Button11 opens.
            Answer(form =>
            {
                ((QuesInst)form).Button1.PerformClick();
                // A QuesInst still visible after its install button means the install was refused;
                // the test only goes on once Button2 dismisses it.
                if (form.Visible)
                    ((QuesInst)form).Button2.PerformClick();
                else if (!form1.Enabled)
                {
                    // This note makes Assert.Empty(said) fail when the dialog hid itself without
                    // re-enabling Form1.
                    said.Add("the main window is left disabled");
                    form.Close();
                }
            });
            // Registered after Answer and before the click, so message boxes raised during the
            // install are gathered in said.
            Reply(said);
            form1.Button11.PerformClick();
        }

        [Fact]
        public void InstallsARenamedPackageWithKeysFirmwareShortcutAndRegistryKey()
        {
            // The package name is in lower case, and the test expects a Windows-Yuzu-EA-3012.7z
            // file to exist beside it afterwards.
            var package = Package(Work, "3012", "windows-yuzu-ea-3012.7z");
            var folder = Directory.CreateDirectory(Path.Combine(Work, "emu")).FullName;
            Directory.CreateDirectory(Path.Combine(Home, "Desktop"));
            // CheckBox1 asks for the desktop shortcut; Home\Desktop is created first because
            // Yuzu.lnk is later read as text for its TargetPath line.
            form1.CheckBox1.Checked = true;
            Choose(package, Firmware(), folder);
            Confirm();

            Assert.Empty(said);
            Assert.True(File.Exists(Path.Combine(Work, "Windows-Yuzu-EA-3012.7z")));
            Assert.Equal("3012", form1.Label7.Text);
            var build = Path.Combine(folder, "yuzu-windows-msvc-early-access");
            Assert.True(File.Exists(Path.Combine(build, "yuzu.exe")));
            Assert.True(File.Exists(Path.Combine(build, "user", "keys", "prod.keys")));
            Assert.True(File.Exists(Path.Combine(build, "user", "nand", "system", "Contents", "registered", "0100000000000809.nca")));
            Assert.Contains("TargetPath=" + folder + @"\yuzu-windows-msvc-early-access\yuzu.exe", File.ReadAllText(Path.Combine(Home, "Desktop", "Yuzu.lnk")));
            Assert.Equal(folder + @"\yuzu-windows-msvc-early-access", Registry.CurrentUser.OpenSubKey(@"SOFTWARE\YuzuTool\3012").GetValue("InstallFolder"));
            // After a successful install the wizard sits on page 4, and Button14 takes it back to
            // page 0.
            Assert.Equal(4, form1.TabControl1.SelectedIndex);
            Assert.True(form1.Visible && form1.Enabled);
            form1.Button14.PerformClick();
            Assert.Equal(0, form1.TabControl1.SelectedIndex);
        }

        [Fact]
        public void AFirmwareThatFailsToUnpackStopsTheInstallUnregistered()
        {
            var package = Package(Work, "3012");
            var folder = Directory.CreateDirectory(Path.Combine(Work, "emu")).FullName;
            var firmware = Path.Combine(Work, "registered-13.2.1.zip");
            // A text file under the firmware's name cannot be unpacked, so no 3012 key may be
            // written and the Insted window must stay hidden.
            File.WriteAllText(firmware, "not an archive");
            Choose(package, firmware, folder);
            Confirm();
            Assert.Equal(new[] { "解压失败，已中止安装" }, said);
            Assert.Null(Registry.CurrentUser.OpenSubKey(@"SOFTWARE\YuzuTool\3012"));
            Assert.True(form1.Visible && form1.Enabled);
            Assert.False(MyProject.Forms.Insted.Visible);
        }

        [Fact]
        public void AWronglyNamedPackageIsRefused()
        {
            // windows-yuzu-ea-3012.7z is accepted in the first test, but yuzu-3012.7z is refused,
            // and TextBox1 is left empty.
            var package = Package(Work, "3012", "yuzu-3012.7z");
            PickFile(package);
            Reply(said);
            form1.Button5.PerformClick();
            Assert.Equal(new[] { "选择的文件有误" }, said);
            Assert.Equal("", form1.TextBox1.Text);
        }

        [Fact]
        public void ARegisteredVersionOrAFolderThatHoldsAnInstallIsRefused()
        {
            var package = Package(Work, "3012");
            var folder = Directory.CreateDirectory(Path.Combine(Work, "emu")).FullName;
            // A key for 3012 is enough to refuse the install, even though its InstallFolder points
            // elsewhere.
            Registry.CurrentUser.CreateSubKey(@"SOFTWARE\YuzuTool\3012").SetValue("InstallFolder", "elsewhere");
            Choose(package, Firmware(), folder);
            Confirm();
            Assert.Equal(new[] { "Version:3012" }, said);

            // With the key removed, an existing yuzu-windows-msvc-early-access folder refuses the
            // second attempt with an empty message text; no key or user folder is created.
            Registry.CurrentUser.DeleteSubKeyTree(@"SOFTWARE\YuzuTool\3012");
            Directory.CreateDirectory(Path.Combine(folder, "yuzu-windows-msvc-early-access"));
            Confirm();
            Assert.Equal(new[] { "Version:3012", "" }, said);
            Assert.Null(Registry.CurrentUser.OpenSubKey(@"SOFTWARE\YuzuTool\3012"));
            Assert.False(Directory.Exists(Path.Combine(folder, "yuzu-windows-msvc-early-access", "user")));
        }
    }
}
