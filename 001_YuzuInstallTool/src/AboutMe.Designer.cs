using System;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Windows.Forms;
using Yuzu_Install_Tool.My;

namespace Yuzu_Install_Tool
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public class AboutMe : System.Windows.Forms.Form
    {
        private IContainer components;

        public AboutMe()
        {
            Load += AboutMe_Load;
            FormClosing += AboutMe_FormClosing;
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
            Label2 = new System.Windows.Forms.Label();
            Button1 = new System.Windows.Forms.Button();
            SuspendLayout();
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Font = new System.Drawing.Font("Consolas", 24.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            Label1.Location = new System.Drawing.Point(40, 20);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(179, 37);
            Label1.TabIndex = 0;
            Label1.Text = "Yuzu Tool";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Font = new System.Drawing.Font("Consolas", 15.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 0);
            Label2.Location = new System.Drawing.Point(45, 70);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(43, 23);
            Label2.TabIndex = 1;
            // 
            // Button1
            // 
            Button1.FlatAppearance.BorderSize = 0;
            Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White;
            Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Button1.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Button1.Location = new System.Drawing.Point(230, 110);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(110, 34);
            Button1.TabIndex = 2;
            Button1.Text = "更新日志";
            Button1.UseVisualStyleBackColor = true;
            Button1.Click += Button1_Click;
            // 
            // AboutMe
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 12.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(367, 160);
            Controls.Add(Button1);
            Controls.Add(Label2);
            Controls.Add(Label1);
            Name = "AboutMe";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "About";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        internal virtual System.Windows.Forms.Label Label2 { get; set; }
        internal virtual System.Windows.Forms.Button Button1 { get; set; }

        private void AboutMe_Load(object sender, EventArgs e)
        {
            MaximizeBox = false;
            MinimizeBox = false;
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            BackColor = System.Drawing.Color.White;
            // The same file that ToolUpdate compares with the server's version.
            Label2.Text = "Version " + File.ReadAllText(Application.StartupPath + @"\ToolVer.txt");
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            MyProject.Forms.ChangeLogDisplay.ShowDialog();
        }

        private void AboutMe_FormClosing(object sender, FormClosingEventArgs e)
        {
            // Closing this form brings back Form1.
            MyProject.Forms.Form1.Show();
        }
    }
}
