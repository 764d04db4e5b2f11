using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Windows.Forms;

namespace Yuzu_Install_Tool
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public class Donation : System.Windows.Forms.Form
    {
        private IContainer components;

        public Donation()
        {
            Load += Donation_Load;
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
            PictureBox1 = new System.Windows.Forms.PictureBox();
            Button1 = new System.Windows.Forms.Button();
            ((ISupportInitialize)PictureBox1).BeginInit();
            SuspendLayout();
            // 
            // PictureBox1
            // 
            PictureBox1.Location = new System.Drawing.Point(12, 12);
            PictureBox1.Name = "PictureBox1";
            PictureBox1.Size = new System.Drawing.Size(300, 300);
            PictureBox1.TabIndex = 0;
            PictureBox1.TabStop = false;
            // 
            // Button1
            // 
            Button1.FlatAppearance.BorderSize = 0;
            Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White;
            Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Button1.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f);
            Button1.Location = new System.Drawing.Point(229, 318);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(83, 34);
            Button1.TabIndex = 1;
            Button1.Text = "关闭";
            Button1.UseVisualStyleBackColor = true;
            Button1.Click += Button1_Click;
            // 
            // Donation
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 12.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(324, 364);
            Controls.Add(Button1);
            Controls.Add(PictureBox1);
            Name = "Donation";
            ShowInTaskbar = false;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            Text = "捐赠(支持作者)";
            ((ISupportInitialize)PictureBox1).EndInit();
            ResumeLayout(false);
        }

        internal virtual System.Windows.Forms.PictureBox PictureBox1 { get; set; }
        internal virtual System.Windows.Forms.Button Button1 { get; set; }

        private void Donation_Load(object sender, EventArgs e)
        {
            MaximizeBox = false;
            MinimizeBox = false;
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            BackColor = System.Drawing.Color.White;
            PictureBox1.ImageLocation = Application.StartupPath + @"\Bin\Donation.png";
            PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            Close();
        }
    }
}
