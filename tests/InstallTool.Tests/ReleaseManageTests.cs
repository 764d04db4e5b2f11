/*
 * Exercises the ReleaseManage window, which Form1's Button13 opens after the constructor sets up
 * builds 3010 and 3012. ListBox1 holds versions and ListBox2 holds the matching folders at the
 * same index, which Rows pairs up. Dialogs that a button opens are handled by a callback given to
 * Answer before the click, and message texts are gathered in said. Tests cover starting a build by
 * double-click, uninstalling versus unlinking, registering a folder through AddEmu, replacing keys
 * and firmware through UpdateKey, and the prompt shown when nothing is selected.
 */
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using Microsoft.Win32;
using Xunit;
using Yuzu_Install_Tool;
using Yuzu_Install_Tool.My;

namespace InstallTool.Tests
{
    /// <summary>ReleaseManage with the builds 3010 and 3012 installed and registered.</summary>
    public class ReleaseManageTests : Gui
    {
        private readonly Form1 form1 = MyProject.Forms.Form1;
        private readonly ReleaseManage manage;
        private readonly List<string> said = new List<string>();

        public ReleaseManageTests()
        {
            Installed("3010");
            Installed("3012");
            form1.Show();
            form1.Button13.PerformClick();
            manage = MyProject.Forms.ReleaseManage;
        }

        /// <summary>
        /// ListBox1's items as text, in the list's own order.
        /// </summary>
        private string[] Versions => manage.ListBox1.Items.Cast<object>().Select(item => item.ToString()).ToArray();

        /// <summary>Each version with the folder beside it in the other list, in list order.</summary>
        private string[] Rows => Versions.Select((version, i) => version + " " + manage.ListBox2.Items[i]).ToArray();

        [Fact]
        public void ListsTheRegisteredBuildsAndStartsOneOnDoubleClick()
        {
            Assert.True(manage.Visible);
            Assert.False(form1.Visible);
            // Rows are sorted before the comparison, so the test does not depend on the order
            // ReleaseManage lists the builds in.
            Assert.Equal(new[] { "3010 " + Folder("3010"), "3012 " + Folder("3012") }, Rows.OrderBy(row => row));
            manage.ListBox1.SelectedItem = "3012";
            // Selecting a version in ListBox1 also selects its folder in ListBox2.
            Assert.Equal(Folder("3012"), manage.ListBox2.SelectedItem);
            // OnDoubleClick is protected, so it is invoked by reflection to raise ListBox1's
            // DoubleClick event without a real mouse.
            typeof(Control).GetMethod("OnDoubleClick", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(manage.ListBox1, new object[] { EventArgs.Empty });
            // check is false while polling because pgrep exits with 1 until a match exists; the
            // /proc cmdline of the process found must name 3012's folder.
            WaitFor(() => Run("pgrep", "-f yuzu.exe", check: false).Length > 0);
            Assert.Contains(Folder("3012"), File.ReadAllText("/proc/" + Run("pgrep", "-f yuzu.exe").Trim() + "/cmdline"));
            manage.Close();
            Assert.True(form1.Visible);
        }

        [Fact]
        public void UninstallRemovesKeyAndFolderWhileUnlinkRemovesOnlyTheKey()
        {
            // A folder whose files can't be deleted keeps the build registered, and the error is
            // shown. Root is refused only by an immutable folder.
            manage.ListBox1.SelectedItem = "3010";
            var plugins = "\"" + Path.Combine(Folder("3010"), "plugins") + "\"";
            // An id -u of 0 means root, which can delete from a write-protected folder, so chattr
            // +i is used in that case and chmod a-w otherwise.
            var root = Run("id", "-u").Trim() == "0";
            Run(root ? "chattr" : "chmod", (root ? "+i " : "a-w ") + plugins);
            try
            {
                // Two replies are queued: Yes answers the uninstall question, and the second
                // gathers the failure message, giving the two entries asserted below.
                Reply(said, DialogResult.Yes);
                Reply(said);
                manage.Button1.PerformClick();
            }
            finally
            {
                // Restores the write permission or clears the immutable flag even on failure, so
                // the next uninstall can remove the folder.
                Run(root ? "chattr" : "chmod", (root ? "-i " : "u+w ") + plugins);
            }
            Assert.Equal(new[] { "卸载", "卸载失败" }, said);
            Assert.Contains("3010", Versions);
            Assert.NotNull(Registry.CurrentUser.OpenSubKey(@"SOFTWARE\YuzuTool\3010"));

            said.Clear();
            Reply(said, DialogResult.Yes);
            manage.Button1.PerformClick();
            Assert.Equal(new[] { "3012" }, Versions);
            Assert.Null(Registry.CurrentUser.OpenSubKey(@"SOFTWARE\YuzuTool\3010"));
            Assert.False(Directory.Exists(Folder("3010")));

            // With 3010 gone, 3012 is the only row, at index 0; Button6 drops its key but leaves
            // yuzu.exe in the folder.
            manage.ListBox1.SelectedIndex = 0;
            Reply(said, DialogResult.Yes);
            manage.Button6.PerformClick();
            Assert.Empty(Versions);
            Assert.Null(Registry.CurrentUser.OpenSubKey(@"SOFTWARE\YuzuTool\3012"));
            Assert.True(File.Exists(Path.Combine(Folder("3012"), "yuzu.exe")));
            Assert.Equal(new[] { "卸载", "取消关联" }, said);
        }

        [Fact]
        public void AddEmuRegistersAnInstallAndRefusesAnEmptyFieldOrATakenVersion()
        {
            // Inside the AddEmu dialog: Button2 with empty fields is refused, PickFolder prepares
            // 3010's folder for Button1, 3012 is refused as taken, and 3011 is accepted, which
            // closes the dialog.
            Answer(form =>
            {
                var addEmu = (AddEmu)form;
                Reply(said);
                addEmu.Button2.PerformClick();
                PickFolder(Folder("3010"));
                addEmu.Button1.PerformClick();
                addEmu.TextBox2.Text = "3012";
                Reply(said);
                addEmu.Button2.PerformClick();
                addEmu.TextBox2.Text = "3011";
                addEmu.Button2.PerformClick();
            });
            manage.Button5.PerformClick();
            Assert.Equal(new[] { "请选择文件夹并填写版本", "该版本已存在" }, said);
            Assert.False(MyProject.Forms.AddEmu.Visible);
            // The new key for 3011 points at 3010's folder, and its row is appended at the end of
            // both lists.
            Assert.Equal(Folder("3010"), Registry.CurrentUser.OpenSubKey(@"SOFTWARE\YuzuTool\3011").GetValue("InstallFolder"));
            Assert.Equal("3011 " + Folder("3010"), Rows.Last());
        }

        [Fact]
        public void UpdateKeyReplacesTheKeysAndTheFirmware()
        {
            // A directory named old.cnmt.nca plus a file old.nca leave the registered folder
            // holding both kinds of entry, and afterwards only new.nca may remain.
            var registered = Directory.CreateDirectory(Path.Combine(Folder("3012"), "user", "nand", "system", "Contents", "registered", "old.cnmt.nca")).Parent.FullName;
            File.WriteAllText(Path.Combine(registered, "old.nca"), "old");
            Directory.CreateDirectory(Path.Combine(Work, "fw"));
            File.WriteAllText(Path.Combine(Work, "fw", "new.nca"), "new");
            Pack(Path.Combine(Work, "firmware.7z"), Path.Combine(Work, "fw"), "new.nca");
            File.WriteAllText(Path.Combine(Work, "broken.7z"), "not an archive");
            manage.ListBox1.SelectedItem = "3012";
            // Button1 gives the first 提示： message and leaves prod.keys as the only key file;
            // Button13 then fails on broken.7z with 解压失败 and succeeds on firmware.7z with a second
            // 提示：.
            Answer(form =>
            {
                var updateKey = (UpdateKey)form;
                Reply(said);
                updateKey.Button1.PerformClick();
                PickFile(Path.Combine(Work, "broken.7z"));
                Reply(said);
                updateKey.Button13.PerformClick();
                PickFile(Path.Combine(Work, "firmware.7z"));
                Reply(said);
                updateKey.Button13.PerformClick();
                updateKey.Close();
            });
            manage.Button8.PerformClick();
            Assert.Equal(new[] { "提示：", "解压失败", "提示：" }, said);
            Assert.Equal(new[] { "prod.keys" }, Directory.GetFiles(Path.Combine(Folder("3012"), "user", "keys")).Select(Path.GetFileName));
            Assert.Equal(new[] { "new.nca" }, Directory.GetFileSystemEntries(registered).Select(Path.GetFileName));
        }

        [Fact]
        public void ManagingWithoutASelectionAsksForOne()
        {
            // Button3 and Button8 both need a selected row and show the same prompt when none is
            // selected.
            Reply(said);
            manage.Button3.PerformClick();
            Reply(said);
            manage.Button8.PerformClick();
            Assert.Equal(new[] { "请选择一个项目", "请选择一个项目" }, said);
        }
    }
}
