/*
 * Lists the builds recorded under HKCU\SOFTWARE\YuzuTool and acts on the selected one. Each
 * registry subkey name goes into ListBox1, and that subkey's InstallFolder value goes into
 * ListBox2, so the two lists are paired by index and kept in step by the selection handlers. The
 * buttons start, uninstall, unlink or update the selected build, or check a web page for the
 * latest build number. Several handlers rebuild both lists from the registry after they change it.
 * Other steps open other forms of the project, passing data through those forms' labels and tags.
 */
namespace Yuzu_Install_Tool
{
    using System;
    using System.Windows.Forms;
    using Yuzu_Install_Tool.My;
    using Microsoft.Win32;
    using Microsoft.VisualBasic;
    using System.Diagnostics;
    using Microsoft.VisualBasic.CompilerServices;
    using HtmlAgilityPack;
    using System.Drawing;


    public partial class ReleaseManage : Form
    {
        public ReleaseManage()
        {
            // These form events are wired here, while the designer property setters wire the
            // control events when InitializeComponent assigns each control.
            this.Load += this.ReleaseManage_Load;
            this.SizeChanged += this.ReleaseManage_SizeChanged;
            this.FormClosing += this.ReleaseManage_FormClosing;
            this.InitializeComponent();
        }

        private void ReleaseManage_Load(object sender, EventArgs e)
        {
            MinimizeBox = false;
            MaximizeBox = false;
            BackColor = Color.White;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MinimumSize = new Size(436, 117);

            ListBox1.Items.Clear();
            ListBox2.Items.Clear();
            // Load expects SOFTWARE\YuzuTool to exist; if OpenSubKey returns null, the next call
            // throws and nothing here catches it.
            var softwareKey = MyProject.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE", true);
            var toolKey = softwareKey.OpenSubKey("YuzuTool", true);
            var versions = toolKey.GetSubKeyNames();
            foreach (var ver in versions)
            {
                ListBox1.Items.Add(ver);
                // ListBox2 gets the InstallFolder value once for each value name under the subkey,
                // not once per subkey.
                foreach (var Value in toolKey.OpenSubKey(ver).GetValueNames())
                    ListBox2.Items.Add(toolKey.OpenSubKey(ver).GetValue("InstallFolder"));
            }
            Label2.Text = "";
        }



        private void ListBox1_SelectedIndexChanged(object sender, EventArgs e)
        {
            // Setting ListBox2's index raises its own handler, which copies the same index back;
            // the copy stops there because the index no longer changes.
            ListBox2.SelectedIndex = ListBox1.SelectedIndex;
        }
        private void ListBox2_SelectedIndexChanged(object sender, EventArgs e)
        {
            ListBox1.SelectedIndex = ListBox2.SelectedIndex;

        }

        private void ListBox1_DoubleClick(object sender, EventArgs e)
        {
            BootApp();
        }

        private void ListBox2_DoubleClick(object sender, EventArgs e)
        {
            BootApp();
        }

        private void BootApp()
        {
            try
            {
                // With nothing selected, SelectedItem is null and the exception is swallowed
                // below, as are failures to start yuzu.exe.
                var installFolder = ListBox2.SelectedItem.ToString();
                Process.Start(installFolder + "\\yuzu.exe");
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
        }
        private void Button1_Click(object sender, EventArgs e)
        {
            try
            {
                var installFolder = ListBox2.SelectedItem.ToString();
                // Only the first four characters are kept, so a marked item such as "3120  New"
                // from Button2 still gives the subkey name "3120".
                var version = Strings.Left(ListBox1.SelectedItem.ToString(), 4);

                if (Interaction.MsgBox("卸载 Yuzu EA " + version + " ? 一并删除所有组件和user?\r\n\r\n(并非取消关联！！)此操作无法恢复", MsgBoxStyle.YesNo | MsgBoxStyle.Critical, "卸载") == MsgBoxResult.Yes)
                {
                    var softwareKey = MyProject.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE", true);
                    var toolKey = softwareKey.OpenSubKey("YuzuTool", true);
                    // The folder is removed before the registry key, so that a folder that can't be
                    // deleted leaves the build registered; the error is shown below.
                    if (System.IO.Directory.Exists(installFolder))
                        System.IO.Directory.Delete(installFolder, true);
                    // Uninstall removes both the folder and the key, while Button6 removes only
                    // the key.
                    toolKey.DeleteSubKey(version);
                    ListBox1.Items.Clear();
                    ListBox2.Items.Clear();
                    var versions = toolKey.GetSubKeyNames();
                    foreach (var ver in versions)
                    {
                        ListBox1.Items.Add(ver);
                        foreach (var Value in toolKey.OpenSubKey(ver).GetValueNames())
                            ListBox2.Items.Add(toolKey.OpenSubKey(ver).GetValue("InstallFolder"));
                    }
                }
            }
            catch (Exception ex) when (ex is System.IO.IOException || ex is UnauthorizedAccessException)
            {
                Interaction.MsgBox(ex.Message, MsgBoxStyle.Critical, "卸载失败");
            }
            catch (Exception ex)
            {
                // Other exceptions, such as a null SelectedItem when nothing is selected, are
                // discarded without a message.
                ProjectData.SetProjectError(ex);
                ProjectData.ClearProjectError();
            }
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            // Only ListBox1 is rebuilt here, so ListBox2 keeps its items and selection, and the
            // index is copied back after the check.
            ListBox1.Items.Clear();
            var softwareKey = MyProject.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE", true);
            var toolKey = softwareKey.OpenSubKey("YuzuTool", true);
            var versions = toolKey.GetSubKeyNames();
            foreach (var ver in versions)
                ListBox1.Items.Add(ver);

            try
            {
                HtmlWeb web = new HtmlWeb();
                var doc = web.Load(MySettingsProperty.Settings.VersionPage);
                var htmlNode = doc.DocumentNode;
                // HtmlAgilityPack's SelectNodes returns null when the XPath matches nothing, so
                // the foreach then throws and the user sees the connection error below.
                var links = htmlNode.SelectNodes(@"/html/body/div[2]/div/div[2]/a[1]");
                foreach (var link in links)
                {
                    // The latest build is taken as the last four characters of the link text, and
                    // Button4 reads it back from Label2.
                    var latestBuild = Strings.Right(link.InnerText, 4);
                    Label2.Text = latestBuild;
                    var loopTo = ListBox1.Items.Count - 1;
                    for (int i = 0; i <= loopTo; i++)
                    {
                        var item = ListBox1.Items[i].ToString();
                        // Build numbers are compared as numbers, so that "999" comes before "1000".
                        if (Conversion.Val(item) < Conversion.Val(latestBuild))
                            ListBox1.Items[i] = ListBox1.Items[i].ToString() + "  New";
                    }
                }
                // Clearing ListBox1 dropped its selection, so it is restored from ListBox2, which
                // was not cleared.
                ListBox1.SelectedIndex = ListBox2.SelectedIndex;
            }

            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                var msgS = new MsgS();
                msgS.Label1.Text = "无法连接至服务器";
                msgS.Text = " ";
                msgS.ShowDialog();

                ListBox1.SelectedIndex = ListBox2.SelectedIndex;

                ProjectData.ClearProjectError();
            }
        }

        private void Button3_Click(object sender, EventArgs e)
        {
            if (ListBox1.SelectedIndex != -1)
            {
                var openFileDialog = new OpenFileDialog();


                openFileDialog.Filter = "Yuzu程序包|*.7z";
                if (openFileDialog.ShowDialog() == DialogResult.OK)
                {
                    // The file name must start with the 16 characters "Windows-Yuzu-EA-".
                    if (string.CompareOrdinal(Strings.Left(MyProject.Computer.FileSystem.GetName(openFileDialog.FileName), 16), "Windows-Yuzu-EA-") == 0)
                    {
                        var yuzuUpdate = MyProject.Forms.YuzuUpdate;
                        yuzuUpdate.Label2.Text = Strings.Left(ListBox1.SelectedItem.ToString(), 4);
                        yuzuUpdate.Label2.Tag = ListBox2.SelectedItem.ToString();
                        // The build number is read from the end of the name:
                        // "Windows-Yuzu-EA-3145.7z" gives Right 7 = "3145.7z", then Left 4 =
                        // "3145".
                        yuzuUpdate.Label3.Text = Strings.Left(Strings.Right(MyProject.Computer.FileSystem.GetName(openFileDialog.FileName), 7), 4);
                        // The YuzuUpdate form receives the installed build and its folder through
                        // Label2, and the new build and the archive path through Label3.
                        yuzuUpdate.Label3.Tag = openFileDialog.FileName;
                        yuzuUpdate.ShowDialog();
                    }
                    else
                    {
                        var msgS = new MsgS();
                        msgS.Label1.Text = "选择的文件有误";
                        msgS.Text = " ";
                        msgS.ShowDialog();
                    }
                }
            }
            else
            {
                var msgS = new MsgS();
                msgS.Label1.Text = "请选择一个项目";
                msgS.Text = " ";
                msgS.ShowDialog();
            }
        }

        private void ReleaseManage_SizeChanged(object sender, EventArgs e)
        {
        }

        private void Button4_Click(object sender, EventArgs e)
        {
            // PerformClick runs the update check at once, so Label2 holds the fetched build number
            // before the test below.
            Button2.PerformClick();
            // An empty Label2 means no build number has been read yet, so no download is opened.
            if (string.CompareOrdinal(Label2.Text, "") != 0)
                Process.Start(@"https://github.com/pineappleEA/pineapple-src/releases/download/EA-" + Label2.Text + "/Windows-Yuzu-EA-" + Label2.Text + ".7z");
        }

        private void Button5_Click(object sender, EventArgs e)
        {
            MyProject.Forms.AddEmu.ShowDialog();
        }

        private void Button6_Click(object sender, EventArgs e)
        {
            if (ListBox1.SelectedIndex != -1)
            {
                var version = Strings.Left(ListBox1.SelectedItem.ToString(), 4);
                // Unlinking deletes only the registry key and leaves the install folder on disk.
                if (Interaction.MsgBox("取消关联 Yuzu EA " + version + " ? (取消关联不是卸载，而是删除列表中的项目)\r\n\r\n如要恢复，请单击左上角\"导入\"按钮.", MsgBoxStyle.YesNo | MsgBoxStyle.Critical, "取消关联") == MsgBoxResult.Yes)
                {
                    var softwareKey = MyProject.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE", true);
                    var toolKey = softwareKey.OpenSubKey("YuzuTool", true);
                    // DeleteSubKey uses the four-character version, so an item marked "  New"
                    // still matches its key.
                    toolKey.DeleteSubKey(version);
                    ListBox1.Items.Clear();
                    ListBox2.Items.Clear();
                    var versions = toolKey.GetSubKeyNames();
                    foreach (var ver in versions)
                    {
                        ListBox1.Items.Add(ver);
                        foreach (var Value in toolKey.OpenSubKey(ver).GetValueNames())
                            ListBox2.Items.Add(toolKey.OpenSubKey(ver).GetValue("InstallFolder"));
                    }
                }
            }
        }

        private void Button7_Click(object sender, EventArgs e)
        {
            MyProject.Forms.VerList.ShowDialog();
        }

        private void ReleaseManage_FormClosing(object sender, FormClosingEventArgs e)
        {
            // The handler does not set e.Cancel, so the close goes on after the main form is
            // shown.
            MyProject.Forms.Form1.Show();
            this.Hide();
        }

        private void Button8_Click(object sender, EventArgs e)
        {
            // A build must be selected before the key dialog opens, though nothing about the
            // selection is passed to it here.
            if (ListBox1.SelectedIndex == -1)
            {
                var msgS = new MsgS();
                msgS.Label1.Text = "请选择一个项目";
                msgS.Text = " ";
                msgS.ShowDialog();
            }
            else
            {
                MyProject.Forms.UpdateKey.ShowDialog();
            }

        }
    }
}
