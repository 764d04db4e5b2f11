/*
 * Checks the main window's entry points: the built executable started as its own process, then the
 * About, resource-download and donation buttons in-process. The About and resource windows hide
 * Form1 while they are open, and closing them shows Form1 again.
 */
using System.Collections.Generic;
using System.IO;
using Xunit;
using Yuzu_Install_Tool.My;

namespace InstallTool.Tests
{
    public class MainWindowTests : Gui
    {
        [Fact]
        public void StartOpensForm1AndMakesTheRegistryKey()
        {
            // Click waits for text in the running tool; Mono keeps the CurrentUser registry as
            // folders under Home/.mono/registry, so the key shows up as a directory.
            var tool = Start("Yuzu Tool.exe");
            Click("安装 Yuzu EA");
            Assert.True(Directory.Exists(Path.Combine(Home, ".mono/registry/CurrentUser/software/yuzutool")));
            Assert.False(tool.HasExited);
        }

        [Fact]
        public void AboutShowsTheVersionAndOpensTheChangeLog()
        {
            var form1 = MyProject.Forms.Form1;
            form1.Show();
            var log = new List<string>();
            // Handles the ChangeLogDisplay that about.Button1 opens, recording its text so it can
            // be compared with the change log file.
            Answer(form =>
            {
                log.Add(((Yuzu_Install_Tool.ChangeLogDisplay)form).TextBox1.Text);
                form.Close();
            });
            form1.Button15.PerformClick();
            var about = MyProject.Forms.AboutMe;
            Assert.True(about.Visible);
            Assert.False(form1.Visible);
            Assert.Contains(File.ReadAllText("ToolVer.txt"), about.Label2.Text);
            about.Button1.PerformClick();
            Assert.Equal(new[] { File.ReadAllText("ChangeLog - 更新日志.md") }, log);
            about.Close();
            Assert.True(form1.Visible);
        }

        [Fact]
        public void ResourceDownloadsAndDonationOpenFromTheirButtons()
        {
            var form1 = MyProject.Forms.Form1;
            form1.Show();
            form1.Button2.PerformClick();
            Assert.True(MyProject.Forms.ResDown.Visible);
            Assert.False(form1.Visible);
            MyProject.Forms.ResDown.Close();
            Assert.True(form1.Visible);
            var said = new List<string>();
            // Button18 opens a form whose Name is Donation; the callback records that name and
            // closes the form.
            Answer(form =>
            {
                said.Add(form.Name);
                form.Close();
            });
            form1.Button18.PerformClick();
            Assert.Equal(new[] { "Donation" }, said);
        }
    }
}
