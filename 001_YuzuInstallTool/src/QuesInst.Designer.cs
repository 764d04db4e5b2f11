using System;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.Win32;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Yuzu_Install_Tool.My;

namespace Yuzu_Install_Tool
{
    [DesignerGenerated]
    public class QuesInst : System.Windows.Forms.Form
    {
        private IContainer components;

        public QuesInst()
        {
            Load += QuesInst_Load;
            InitializeComponent();
        }

        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                    components.Dispose();
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [System.Diagnostics.DebuggerStepThrough()]
        private void InitializeComponent()
        {
            Label1 = new System.Windows.Forms.Label();
            Button1 = new System.Windows.Forms.Button();
            Button2 = new System.Windows.Forms.Button();
            SuspendLayout();
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Font = new System.Drawing.Font("等线 Light", 15.75f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Label1.Location = new System.Drawing.Point(43, 20);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(178, 22);
            Label1.TabIndex = 0;
            Label1.Text = "确实要现在安装？";
            // 
            // Button1
            // 
            Button1.FlatAppearance.BorderSize = 0;
            Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White;
            Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Button1.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Button1.Location = new System.Drawing.Point(265, 97);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(92, 31);
            Button1.TabIndex = 1;
            Button1.Text = "心已";
            Button1.UseVisualStyleBackColor = true;
            Button1.Click += Button1_Click;
            // 
            // Button2
            // 
            Button2.FlatAppearance.BorderSize = 0;
            Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White;
            Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Button2.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Button2.Location = new System.Drawing.Point(187, 97);
            Button2.Name = "Button2";
            Button2.Size = new System.Drawing.Size(72, 31);
            Button2.TabIndex = 2;
            Button2.Text = "不";
            Button2.UseVisualStyleBackColor = true;
            Button2.Click += Button2_Click;
            // 
            // QuesInst
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 12.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(369, 147);
            Controls.Add(Button2);
            Controls.Add(Button1);
            Controls.Add(Label1);
            Name = "QuesInst";
            ShowInTaskbar = false;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            Text = " ";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        internal virtual System.Windows.Forms.Button Button1 { get; set; }
        internal virtual System.Windows.Forms.Button Button2 { get; set; }

        private void QuesInst_Load(object sender, EventArgs e)
        {
            MaximizeBox = false;
            MinimizeBox = false;
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            ControlBox = false;
            BackColor = System.Drawing.Color.White;
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            Close();
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            var toolKey = MyProject.Computer.Registry.CurrentUser.OpenSubKey(@"SOFTWARE\YuzuTool", true);

            if (toolKey == null || toolKey.OpenSubKey(MyProject.Forms.Form1.Label7.Text) == null)
            {
                if (!Directory.Exists($"{MyProject.Forms.Form1.Label13.Text}\\yuzu-windows-msvc-early-access"))
                {
                    Close();
                    MyProject.Forms.Form1.Hide();
                    MyProject.Forms.Insted.Show();
                    MyProject.Forms.Insted.TextBox1.AppendText("开始安装..." + System.Environment.NewLine);
                    var packageFile = MyProject.Forms.Form1.TextBox1.Text;
                    var firmwareFile = MyProject.Forms.Form1.TextBox2.Text;
                    string installFolder = MyProject.Forms.Form1.Label13.Text;

                    MyProject.Forms.Insted.TextBox1.AppendText("解压 " + packageFile + Environment.NewLine + Environment.NewLine);
                    Process unpackPackage = new Process();
                    unpackPackage.StartInfo.FileName = Application.StartupPath + @"\Bin\WinRAR.exe";
                    unpackPackage.StartInfo.Arguments = " x \"" + packageFile + "\" \"" + installFolder + "\"";
                    unpackPackage.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
                    unpackPackage.Start();
                    if (!Unpacked(unpackPackage, packageFile))
                        return;
                    MyProject.Forms.Insted.TextBox1.AppendText("成功创建User文件夹" + System.Environment.NewLine);
                    Directory.CreateDirectory(installFolder + @"\yuzu-windows-msvc-early-access\user");
                    MyProject.Forms.Insted.TextBox1.AppendText("解压 " + Application.StartupPath + @"\Bin\Data.7z" + Environment.NewLine + Environment.NewLine);
                    var unpackData = new Process();
                    unpackData.StartInfo.FileName = Application.StartupPath + @"\Bin\WinRAR.exe";
                    unpackData.StartInfo.Arguments = " x \"" + Application.StartupPath + @"\Bin\Data.7z" + "\"" + " \"" + installFolder + @"\yuzu-windows-msvc-early-access\user\\" + "\"";
                    unpackData.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
                    unpackData.Start();
                    if (!Unpacked(unpackData, Application.StartupPath + @"\Bin\Data.7z"))
                        return;
                    MyProject.Forms.Insted.TextBox1.AppendText("初始化模拟器..." + Environment.NewLine);
                    Process yuzu = new Process();
                    yuzu.StartInfo.FileName = installFolder + @"\yuzu-windows-msvc-early-access\yuzu.exe";
                    yuzu.StartInfo.WindowStyle = ProcessWindowStyle.Minimized;
                    yuzu.Start();
                    yuzu.WaitForInputIdle();
                    System.Threading.Thread.Sleep(2500);

                    try
                    {
                        Process.GetProcessById(yuzu.Id).Kill();
                    }
                    catch (Exception)
                    {
                    }

                    System.Threading.Thread.Sleep(500);
                    MyProject.Forms.Insted.TextBox1.AppendText("成功，已终止进程PID为:" + Conversions.ToString(yuzu.Id) + System.Environment.NewLine+System.Environment.NewLine);
                    MyProject.Forms.Insted.TextBox1.AppendText("解压 " + firmwareFile + "\r\n");
                    var unpackFirmware = new Process();
                    unpackFirmware.StartInfo.FileName = Application.StartupPath + @"\Bin\WinRAR.exe";
                    unpackFirmware.StartInfo.Arguments = "x \"" + firmwareFile + "\" \"" + installFolder + @"\yuzu-windows-msvc-early-access\user\nand\system\Contents\registered\\""";
                    unpackFirmware.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
                    unpackFirmware.Start();
                    if (!Unpacked(unpackFirmware, firmwareFile))
                        return;

                    if (MyProject.Forms.Form1.CheckBox1.Checked)
                    {
                        string desktop = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop);
                        object shortcut = RuntimeHelpers.GetObjectValue(NewLateBinding.LateGet(Interaction.CreateObject("WScript.Shell", ""), null, "CreateShortcut", new object[] { desktop + @"\Yuzu.lnk" }, null, null, null));                              // 创建快捷方式
                        NewLateBinding.LateSet(shortcut, null, "TargetPath", new object[] { installFolder + @"\yuzu-windows-msvc-early-access\yuzu.exe" }, null, null);       // 要创建快捷方式的路径
                        NewLateBinding.LateSet(shortcut, null, "IconLocation", new object[] { installFolder + @"\yuzu-windows-msvc-early-access\yuzu.exe,0" }, null, null);   // 快捷方式的图标路径
                        NewLateBinding.LateSet(shortcut, null, "WorkingDirectory", new object[] { installFolder + @"\yuzu-windows-msvc-early-access\" }, null, null);         // 快捷方式的工作目录
                        NewLateBinding.LateCall(shortcut, null, "Save", new object[] { }, null, null, null, true);
                    }

                    System.Threading.Thread.Sleep(600);
                    Application.DoEvents();
                    MyProject.Forms.Insted.TextBox1.AppendText("创建ID");
                    var softwareKey = MyProject.Computer.Registry.CurrentUser.OpenSubKey(@"SOFTWARE", true);
                    if (softwareKey.OpenSubKey("YuzuTool") == null)
                    {
                        softwareKey.CreateSubKey("YuzuTool");
                    }

                    var versionKey = softwareKey.OpenSubKey("YuzuTool", true).CreateSubKey(MyProject.Forms.Form1.Label7.Text, true);
                    versionKey.SetValue("InstallFolder", installFolder + @"\yuzu-windows-msvc-early-access");

                    // 关闭窗体
                    MyProject.Forms.Insted.Hide();
                    MyProject.Forms.Form1.Show();
                    MyProject.Forms.Form1.TopMost = true;
                    MyProject.Forms.Form1.TopMost = false;
                    MyProject.Forms.Form1.Focus();
                    MyProject.Forms.Form1.TabControl1.SelectedIndex = 4;
                    // 清空S中的信息，防止下次安装时有日志
                    MyProject.Forms.Insted.TextBox1.Text = "";
                }
                else
                {
                    Interaction.MsgBox("选择的文件夹与已存在的冲突", MsgBoxStyle.Critical, "");
                }
            }
            else
            {
                Interaction.MsgBox("由于已有版本和程序包版本冲突，已中止操作", MsgBoxStyle.Critical, $"Version:{MyProject.Forms.Form1.Label7.Text}");
            }
        }

        // Waits for WinRAR. An archive that it could not unpack ends the install before the build
        // is registered, and brings the main window back.
        private bool Unpacked(Process process, string archive)
        {
            process.WaitForExit();
            if (process.ExitCode == 0)
                return true;
            MyProject.Forms.Insted.Hide();
            MyProject.Forms.Insted.TextBox1.Text = "";
            MyProject.Forms.Form1.Show();
            Interaction.MsgBox(archive, MsgBoxStyle.Critical, "解压失败，已中止安装");
            return false;
        }
    }
}
