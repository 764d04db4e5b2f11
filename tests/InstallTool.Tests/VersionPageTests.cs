/*
 * Checks the features that fetch the version page, first with nothing listening at the configured
 * address and then after ServePage starts serving it. The constructor registers 3010 and 3012, and
 * Manage opens ReleaseManage from Form1. With the page served, Form1 names 3012 as the newest
 * build, VerList lists 3012, 3011 and 3010 with 3012 selected, and ReleaseManage marks 3010 and
 * puts 3012 in Label2.
 */
using System.Collections.Generic;
using System.IO;
using System.Linq;
using Microsoft.Win32;
using Xunit;
using Yuzu_Install_Tool;
using Yuzu_Install_Tool.My;

namespace InstallTool.Tests
{
    /// <summary>The jobs that read the version page: stubs/version-page served on 127.0.0.1:8765,
    /// or nothing served there. The copy of Yuzu Tool.exe.config in tests/bin points there; in
    /// this process, which reads no such file, the setting is given the same address.</summary>
    public class VersionPageTests : Gui
    {
        private readonly Form1 form1 = MyProject.Forms.Form1;
        private readonly List<string> said = new List<string>();

        public VersionPageTests()
        {
            foreach (var version in new[] { "3010", "3012" })
                using (var key = Registry.CurrentUser.CreateSubKey(@"SOFTWARE\YuzuTool\" + version))
                    key.SetValue("InstallFolder", Folder(version));
            MySettingsProperty.Settings["VersionPage"] = "http://127.0.0.1:8765/";
        }

        /// <summary>
        /// Opens ReleaseManage through Form1's Button13, as a user would, and returns the form
        /// MyProject.Forms holds for it.
        /// </summary>
        private ReleaseManage Manage()
        {
            form1.Show();
            form1.Button13.PerformClick();
            return MyProject.Forms.ReleaseManage;
        }

        [Fact]
        public void Form1SaysTheNewestBuildOrThatTheServerIsUnreachable()
        {
            // Start runs the tool as its own process, which reads the config copy; the first check
            // says 无法连接至服务器 because nothing is served yet.
            Start("Yuzu Tool.exe");
            Click("Yuzu最新版本是");
            Click("无法连接至服务器");
            Click("关闭");
            ServePage();
            Click("Yuzu最新版本是");
            Click("也许是 Yuzu EA 3012 吧！");
        }

        [Fact]
        public void VerListListsEveryBuildOrHandsOverToHTTPError()
        {
            var manage = Manage();
            // Reply gathers the HTTPError message shown when the page cannot be read, and VerList
            // must stay hidden.
            Reply(said);
            manage.Button7.PerformClick();
            Assert.Equal(new[] { "HTTPError" }, said);
            Assert.False(MyProject.Forms.VerList.Visible);

            ServePage();
            Answer(form =>
            {
                var verList = (VerList)form;
                said.AddRange(verList.ComboBox1.Items.Cast<string>());
                said.Add(verList.ComboBox1.SelectedItem.ToString());
                verList.Close();
            });
            manage.Button7.PerformClick();
            // The three builds come in the order VerList lists them, with 3012 selected.
            Assert.Equal(new[] { "HTTPError", "Yuzu EA 3012", "Yuzu EA 3011", "Yuzu EA 3010", "Yuzu EA 3012" }, said);
        }

        [Fact]
        public void ReleaseManageMarksTheOlderBuildsOrSaysTheServerIsUnreachable()
        {
            var manage = Manage();
            Reply(said);
            manage.Button2.PerformClick();
            Assert.Equal(new[] { "无法连接至服务器" }, said);

            ServePage();
            manage.Button2.PerformClick();
            // Items are sorted before the comparison; 3010 gets "  New" with two spaces, while
            // 3012, the build in Label2, stays unmarked.
            Assert.Equal(new[] { "3010  New", "3012" }, manage.ListBox1.Items.Cast<string>().OrderBy(item => item));
            Assert.Equal("3012", manage.Label2.Text);
        }
    }
}
