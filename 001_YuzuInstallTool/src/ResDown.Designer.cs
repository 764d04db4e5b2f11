using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows.Forms;
using Yuzu_Install_Tool.My;

namespace Yuzu_Install_Tool
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public class ResDown : System.Windows.Forms.Form
    {
        private IContainer components;

        public ResDown()
        {
            Load += ResDown_Load;
            FormClosing += ResDown_FormClosing;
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
            Button1 = new System.Windows.Forms.Button();
            Button2 = new System.Windows.Forms.Button();
            Button3 = new System.Windows.Forms.Button();
            SuspendLayout();
            // 
            // Button1
            // 
            Button1.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Button1.Location = new System.Drawing.Point(40, 20);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(234, 52);
            Button1.TabIndex = 0;
            Button1.Text = "Yuzu EA程序包";
            Button1.UseVisualStyleBackColor = true;
            Button1.Click += Button1_Click;
            // 
            // Button2
            // 
            Button2.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Button2.Location = new System.Drawing.Point(40, 78);
            Button2.Name = "Button2";
            Button2.Size = new System.Drawing.Size(234, 52);
            Button2.TabIndex = 1;
            Button2.Text = "固件 13.2.1";
            Button2.UseVisualStyleBackColor = true;
            Button2.Click += Button2_Click;
            // 
            // Button3
            // 
            Button3.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Button3.Location = new System.Drawing.Point(40, 136);
            Button3.Name = "Button3";
            Button3.Size = new System.Drawing.Size(234, 52);
            Button3.TabIndex = 2;
            Button3.Text = "VC++2019运行库";
            Button3.UseVisualStyleBackColor = true;
            Button3.Click += Button3_Click;
            // 
            // ResDown
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 12.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(314, 210);
            Controls.Add(Button3);
            Controls.Add(Button2);
            Controls.Add(Button1);
            Name = "ResDown";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "资源下载";
            ResumeLayout(false);
        }

        internal virtual System.Windows.Forms.Button Button1 { get; set; }
        internal virtual System.Windows.Forms.Button Button2 { get; set; }
        internal virtual System.Windows.Forms.Button Button3 { get; set; }

        private void ResDown_Load(object sender, EventArgs e)
        {
            MaximizeBox = false;
            MinimizeBox = false;
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            BackColor = System.Drawing.Color.White;
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            MyProject.Forms.VerList.ShowDialog();
        }

        private void Button2_Click(object sender, EventArgs e)
        {
            Process.Start("https://fw-mirror.example/registered-13.2.1.zip");
        }

        private void Button3_Click(object sender, EventArgs e)
        {
            Process.Start("https://aka.ms/vs/16/release/vc_redist.x64.exe");
        }

        private void ResDown_FormClosing(object sender, FormClosingEventArgs e)
        {
            // Closing this form brings back Form1.
            MyProject.Forms.Form1.Show();
        }
    }
}
