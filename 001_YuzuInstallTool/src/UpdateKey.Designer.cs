using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Yuzu_Install_Tool.My;

namespace Yuzu_Install_Tool
{
    [DesignerGenerated]
    public class UpdateKey : Form
    {
        private IContainer components;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Button13")]
        private Button _Button13;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PictureBox3")]
        private PictureBox _PictureBox3;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("PictureBox2")]
        private PictureBox _PictureBox2;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Button1")]
        private Button _Button1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("LinkLabel1")]
        private LinkLabel _LinkLabel1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label1")]
        private Label _Label1;

        public UpdateKey()
        {
            Load += UpdateKey_Load;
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

        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            Button13 = new Button();
            PictureBox3 = new PictureBox();
            PictureBox2 = new PictureBox();
            Button1 = new Button();
            LinkLabel1 = new LinkLabel();
            Label1 = new Label();
            ((ISupportInitialize)PictureBox3).BeginInit();
            ((ISupportInitialize)PictureBox2).BeginInit();
            SuspendLayout();
            Button13.FlatAppearance.BorderSize = 0;
            Button13.FlatStyle = FlatStyle.Flat;
            Button13.Font = new Font("微软雅黑 Light", 12f, FontStyle.Regular, GraphicsUnit.Point, 134);
            Button13.Location = new Point(73, 52);
            Button13.Name = "Button13";
            Button13.Size = new Size(264, 52);
            Button13.TabIndex = 12;
            Button13.Text = "更新固件";
            Button13.TextAlign = ContentAlignment.MiddleLeft;
            Button13.UseVisualStyleBackColor = true;
            PictureBox3.Location = new Point(23, 63);
            PictureBox3.Name = "PictureBox3";
            PictureBox3.Size = new Size(45, 30);
            PictureBox3.TabIndex = 11;
            PictureBox3.TabStop = false;
            PictureBox2.Location = new Point(22, 7);
            PictureBox2.Name = "PictureBox2";
            PictureBox2.Size = new Size(45, 30);
            PictureBox2.TabIndex = 10;
            PictureBox2.TabStop = false;
            Button1.FlatAppearance.BorderSize = 0;
            Button1.FlatStyle = FlatStyle.Flat;
            Button1.Font = new Font("微软雅黑 Light", 12f, FontStyle.Regular, GraphicsUnit.Point, 134);
            Button1.Location = new Point(73, -6);
            Button1.Name = "Button1";
            Button1.Size = new Size(264, 52);
            Button1.TabIndex = 9;
            Button1.Text = "更新密钥";
            Button1.TextAlign = ContentAlignment.MiddleLeft;
            Button1.UseVisualStyleBackColor = true;
            LinkLabel1.AutoSize = true;
            LinkLabel1.Font = new Font("微软雅黑 Light", 9f, FontStyle.Regular, GraphicsUnit.Point, 134);
            LinkLabel1.Location = new Point(21, 107);
            LinkLabel1.Name = "LinkLabel1";
            LinkLabel1.Size = new Size(110, 17);
            LinkLabel1.TabIndex = 13;
            LinkLabel1.TabStop = true;
            LinkLabel1.Text = "点此获取13.2.1固件";
            Label1.AutoSize = true;
            Label1.Font = new Font("微软雅黑 Light", 9f, FontStyle.Regular, GraphicsUnit.Point, 134);
            Label1.ForeColor = Color.Red;
            Label1.Location = new Point(79, 121);
            Label1.Name = "Label1";
            Label1.Size = new Size(248, 17);
            Label1.TabIndex = 14;
            Label1.Text = "使用此工具安装模拟器则无需更新固件和密钥";
            AutoScaleDimensions = new SizeF(6f, 12f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(322, 136);
            Controls.Add(Label1);
            Controls.Add(LinkLabel1);
            Controls.Add(Button13);
            Controls.Add(PictureBox3);
            Controls.Add(PictureBox2);
            Controls.Add(Button1);
            Name = "UpdateKey";
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterParent;
            Text = "UpdateKey";
            ((ISupportInitialize)PictureBox3).EndInit();
            ((ISupportInitialize)PictureBox2).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual Button Button13
        {
            get => _Button13;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = Button13_Click;
                Button button = _Button13;
                if (button != null)
                    button.Click -= value2;
                _Button13 = value;
                button = _Button13;
                if (button != null)
                    button.Click += value2;
            }
        }

        internal virtual PictureBox PictureBox3
        {
            get => _PictureBox3;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _PictureBox3 = value;
        }

        internal virtual PictureBox PictureBox2
        {
            get => _PictureBox2;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _PictureBox2 = value;
        }

        internal virtual Button Button1
        {
            get => _Button1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler value2 = Button1_Click;
                Button button = _Button1;
                if (button != null)
                    button.Click -= value2;
                _Button1 = value;
                button = _Button1;
                if (button != null)
                    button.Click += value2;
            }
        }

        internal virtual LinkLabel LinkLabel1
        {
            get => _LinkLabel1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                LinkLabelLinkClickedEventHandler value2 = LinkLabel1_LinkClicked;
                LinkLabel linkLabel = _LinkLabel1;
                if (linkLabel != null)
                    linkLabel.LinkClicked -= value2;
                _LinkLabel1 = value;
                linkLabel = _LinkLabel1;
                if (linkLabel != null)
                    linkLabel.LinkClicked += value2;
            }
        }

        internal virtual Label Label1
        {
            get => _Label1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label1 = value;
        }

        private void UpdateKey_Load(object sender, EventArgs e)
        {
            BackColor = Color.White;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            MaximizeBox = false;
            MinimizeBox = false;
            Text = "";
            PictureBox2.SizeMode = PictureBoxSizeMode.Zoom;
            PictureBox3.SizeMode = PictureBoxSizeMode.Zoom;
            PictureBox2.ImageLocation = Application.StartupPath + "\\Bin\\ReKey.png";
            PictureBox3.ImageLocation = Application.StartupPath + "\\Bin\\ReSys.png";
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            foreach (var file in Directory.GetFiles(MyProject.Forms.ReleaseManage.ListBox2.SelectedItem.ToString() + "\\user\\keys\\"))
                File.Delete(file);
            var process = new Process();
            process.StartInfo.FileName = Application.StartupPath + "\\Bin\\WinRAR.exe";
            process.StartInfo.Arguments = " x \"" + Application.StartupPath + "\\Bin\\Data.7z\" \"" + MyProject.Forms.ReleaseManage.ListBox2.SelectedItem.ToString() + "\\user\\\\\"";
            process.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
            process.Start();
            process.WaitForExit();
            if (process.ExitCode != 0)
            {
                Interaction.MsgBox(Application.StartupPath + "\\Bin\\Data.7z", MsgBoxStyle.Critical, "解压失败");
                return;
            }
            Interaction.MsgBox("prod.keys更新完成", MsgBoxStyle.OkOnly, "提示：");
        }

        private void Button13_Click(object sender, EventArgs e)
        {
            var openFileDialog = new OpenFileDialog
            {
                Filter = "固件|*.zip;*.7z"
            };
            if (openFileDialog.ShowDialog() == DialogResult.OK)
            {
                foreach (var file in Directory.GetFiles(MyProject.Forms.ReleaseManage.ListBox2.SelectedItem.ToString() + "\\user\\nand\\system\\Contents\\registered\\"))
                    File.Delete(file);
                var folders = Directory.GetDirectories(MyProject.Forms.ReleaseManage.ListBox2.SelectedItem.ToString() + "\\user\\nand\\system\\Contents\\registered\\");
                for (var j = 0; j < folders.Length; j = checked(j + 1))
                {
                    var folder = folders[j];
                    Directory.Delete(folder, true);
                }

                var process = new Process();
                process.StartInfo.FileName = Application.StartupPath + "\\Bin\\WinRAR.exe";
                process.StartInfo.Arguments = "x \"" + openFileDialog.FileName + "\" \"" + MyProject.Forms.ReleaseManage.ListBox2.SelectedItem.ToString() + "\\user\\nand\\system\\Contents\\registered\\\\\"";
                process.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
                process.Start();
                process.WaitForExit();
                if (process.ExitCode != 0)
                {
                    Interaction.MsgBox(openFileDialog.FileName, MsgBoxStyle.Critical, "解压失败");
                    return;
                }
                Interaction.MsgBox("固件更新完成", MsgBoxStyle.OkOnly, "提示：");
            }
        }

        private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
        {
            Process.Start("https://share.example/firmware-13.2.1");
        }
    }
}
