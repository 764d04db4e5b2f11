using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using Yuzu_Install_Tool.My;

namespace Yuzu_Install_Tool
{
    [DesignerGenerated]
    public class AddEmu : System.Windows.Forms.Form
    {
        private IContainer components;

        public AddEmu()
        {
            Load += AddEmu_Load;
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
            TextBox1 = new System.Windows.Forms.TextBox();
            Button1 = new System.Windows.Forms.Button();
            Label2 = new System.Windows.Forms.Label();
            TextBox2 = new System.Windows.Forms.TextBox();
            Button2 = new System.Windows.Forms.Button();
            SuspendLayout();
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Font = new System.Drawing.Font("微软雅黑 Light", 10.5f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Label1.Location = new System.Drawing.Point(20, 20);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(65, 20);
            Label1.TabIndex = 0;
            Label1.Text = "安装位置";
            // 
            // TextBox1
            // 
            TextBox1.Location = new System.Drawing.Point(100, 20);
            TextBox1.Name = "TextBox1";
            TextBox1.ReadOnly = true;
            TextBox1.Size = new System.Drawing.Size(300, 21);
            TextBox1.TabIndex = 1;
            // 
            // Button1
            // 
            Button1.Font = new System.Drawing.Font("微软雅黑 Light", 9.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Button1.Location = new System.Drawing.Point(410, 18);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(60, 25);
            Button1.TabIndex = 2;
            Button1.Text = "浏览";
            Button1.UseVisualStyleBackColor = true;
            Button1.Click += Button1_Click;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Font = new System.Drawing.Font("微软雅黑 Light", 10.5f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Label2.Location = new System.Drawing.Point(20, 60);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(37, 20);
            Label2.TabIndex = 3;
            Label2.Text = "版本";
            // 
            // TextBox2
            // 
            TextBox2.Location = new System.Drawing.Point(100, 60);
            TextBox2.Name = "TextBox2";
            TextBox2.Size = new System.Drawing.Size(100, 21);
            TextBox2.TabIndex = 4;
            // 
            // Button2
            // 
            Button2.FlatAppearance.BorderSize = 0;
            Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White;
            Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Button2.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Button2.Location = new System.Drawing.Point(378, 97);
            Button2.Name = "Button2";
            Button2.Size = new System.Drawing.Size(92, 31);
            Button2.TabIndex = 5;
            Button2.Text = "导入";
            Button2.UseVisualStyleBackColor = true;
            Button2.Click += Button2_Click;
            // 
            // AddEmu
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 12.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(490, 147);
            Controls.Add(Button2);
            Controls.Add(TextBox2);
            Controls.Add(Label2);
            Controls.Add(Button1);
            Controls.Add(TextBox1);
            Controls.Add(Label1);
            Name = "AddEmu";
            ShowInTaskbar = false;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            Text = "导入";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        internal virtual System.Windows.Forms.TextBox TextBox1 { get; set; }
        internal virtual System.Windows.Forms.Button Button1 { get; set; }
        internal virtual System.Windows.Forms.Label Label2 { get; set; }
        internal virtual System.Windows.Forms.TextBox TextBox2 { get; set; }
        internal virtual System.Windows.Forms.Button Button2 { get; set; }

        private void AddEmu_Load(object sender, EventArgs e)
        {
            MaximizeBox = false;
            MinimizeBox = false;
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            BackColor = System.Drawing.Color.White;
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            // The folder that holds yuzu.exe, as InstallFolder is stored by QuesInst.
            var folderBrowserDialog = new FolderBrowserDialog();
            folderBrowserDialog.ShowNewFolderButton = false;
            if (folderBrowserDialog.ShowDialog() == DialogResult.OK)
                TextBox1.Text = folderBrowserDialog.SelectedPath;
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            var toolKey = MyProject.Computer.Registry.CurrentUser.OpenSubKey(@"SOFTWARE\YuzuTool", true);
            string message = null;
            if (string.CompareOrdinal(TextBox1.Text, "") == 0 || string.CompareOrdinal(TextBox2.Text, "") == 0)
                message = "请选择文件夹并填写版本";
            else if (toolKey.OpenSubKey(TextBox2.Text) != null)
                message = "该版本已存在";
            if (message != null)
            {
                var msgS = new MsgS();
                msgS.Label1.Text = message;
                msgS.Text = " ";
                msgS.ShowDialog();
                return;
            }

            toolKey.CreateSubKey(TextBox2.Text, true).SetValue("InstallFolder", TextBox1.Text);
            MyProject.Forms.ReleaseManage.ListBox1.Items.Add(TextBox2.Text);
            MyProject.Forms.ReleaseManage.ListBox2.Items.Add(TextBox1.Text);
            Close();
        }
    }
}
