/*
 * Exercises upgrading build 3010 from a package chosen in ReleaseManage. The constructor sets up
 * 3010 and adds plugins/old.dll, and Manage selects the first row and picks the package before the
 * update button is clicked. In-process tests check the warnings for a lower version, the same
 * version and a misnamed package. Upgrade instead starts the tool as a process and drives its
 * windows by their texts, while Registry points at Mono's folder tree, where each version key is a
 * directory.
 */
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using Xunit;
using Yuzu_Install_Tool;
using Yuzu_Install_Tool.My;

namespace InstallTool.Tests
{
    /// <summary>Upgrading the installed build 3010 from a package through ReleaseManage.</summary>
    public class YuzuUpdateTests : Gui
    {
        private readonly List<string> said = new List<string>();

        public YuzuUpdateTests()
        {
            Installed("3010");
            File.WriteAllText(Path.Combine(Folder("3010"), "plugins", "old.dll"), "old");
        }

        private ReleaseManage Manage(string package)
        {
            MyProject.Forms.Form1.Show();
            MyProject.Forms.Form1.Button13.PerformClick();
            var manage = MyProject.Forms.ReleaseManage;
            // Row 0 is 3010, the only build the constructor sets up.
            manage.ListBox1.SelectedIndex = 0;
            PickFile(package);
            return manage;
        }

        [Fact]
        public void ALowerVersionIsWarnedAboutAndTheSameVersionRefused()
        {
            var manage = Manage(Package(Work, "3009"));
            // For 3009 the YuzuUpdate window opens with its warning in Label6, and Button2 closes
            // it without upgrading.
            Answer(form =>
            {
                said.Add(((YuzuUpdate)form).Label6.Text);
                ((YuzuUpdate)form).Button2.PerformClick();
            });
            manage.Button3.PerformClick();
            // A package named for 3010 itself is refused before YuzuUpdate opens; version.txt
            // still reading 3010 shows nothing was replaced.
            PickFile(Path.Combine(Work, "Windows-Yuzu-EA-3010.7z"));
            Reply(said);
            manage.Button3.PerformClick();
            Assert.Equal(new[] { "降低版本可能会出现问题", "不可以安装同一版本" }, said);
            Assert.False(MyProject.Forms.YuzuUpdate.Visible);
            Assert.Equal("3010", File.ReadAllText(Path.Combine(Folder("3010"), "version.txt")));
        }

        [Fact]
        public void AWronglyNamedPackageIsRefused()
        {
            var manage = Manage(Package(Work, "3012", "yuzu-3012.7z"));
            Reply(said);
            manage.Button3.PerformClick();
            Assert.Equal(new[] { "选择的文件有误" }, said);
        }

        /// <summary>
        /// Mono stores HKEY_CURRENT_USER as folders, so each registered version is a directory
        /// named after it, with its values in values.xml.
        /// </summary>
        private string Registry => Path.Combine(Home, ".mono", "registry", "CurrentUser", "software", "yuzutool");

        // Runs the tool from the start command and upgrades 3010 from the package through its windows.
        private Process Upgrade(string package)
        {
            var tool = Start("Yuzu Tool.exe");
            Click("管理已安装的版本");
            Click("导入(Beta)", 15, 100);
            Click("选择升级包");
            Type(package);
            Click("心已");
            return tool;
        }

        [Fact]
        public void APackageThatFailsToUnpackIsReportedAndTheBuildStaysRegistered()
        {
            var package = Path.Combine(Work, "Windows-Yuzu-EA-3012.7z");
            // A text file under a valid package name passes the name check but cannot be unpacked,
            // so 3010 must stay registered and no 3012 key may appear.
            File.WriteAllText(package, "not an archive");
            var tool = Upgrade(package);
            Click("解压失败，已中止更新");
            Click("OK");

            Assert.True(Directory.Exists(Path.Combine(Registry, "3010")));
            Assert.False(Directory.Exists(Path.Combine(Registry, "3012")));
            Assert.False(tool.HasExited);
        }

        [Fact]
        public void AnUpgradeReplacesTheBuildKeepsUserMovesTheKeyAndRestartsTheTool()
        {
            File.WriteAllText(Path.Combine(Folder("3010"), "version.txt"), "old");
            var package = Package(Work, "3012");
            var tool = Upgrade(package);
            Click("OK");
            // After OK the tool exits and starts again, so the test waits up to 30 seconds for the
            // exit and then polls pgrep for the new Yuzu Tool.exe process.
            Assert.True(tool.WaitForExit(30000));
            WaitFor(() => Run("pgrep", "-f \"Yuzu Tool.exe\"", check: false).Length > 0);

            // The upgrade happens in 3010's folder: version.txt and plugins are replaced,
            // user/keys is kept, and the key moves from 3010 to 3012 while still naming that
            // folder.
            Assert.Equal("3012", File.ReadAllText(Path.Combine(Folder("3010"), "version.txt")));
            Assert.Equal(new[] { "plugin-3012.dll" }, Directory.GetFiles(Path.Combine(Folder("3010"), "plugins")).Select(Path.GetFileName));
            Assert.True(File.Exists(Path.Combine(Folder("3010"), "user", "keys", "old.keys")));
            Assert.False(Directory.Exists(Path.Combine(Registry, "3010")));
            Assert.Contains(Folder("3010"), File.ReadAllText(Path.Combine(Registry, "3012", "values.xml")));
        }
    }
}
