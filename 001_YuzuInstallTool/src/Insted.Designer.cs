using System.ComponentModel;
using System.Diagnostics;

namespace Yuzu_Install_Tool
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public class Insted : System.Windows.Forms.Form
    {
        private IContainer components;

        public Insted()
        {
            Load += Insted_Load;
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
            TextBox1 = new System.Windows.Forms.TextBox();
            SuspendLayout();
            // 
            // TextBox1
            // 
            TextBox1.BackColor = System.Drawing.Color.White;
            TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None;
            TextBox1.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            TextBox1.ForeColor = System.Drawing.Color.Black;
            TextBox1.Location = new System.Drawing.Point(12, 12);
            TextBox1.Multiline = true;
            TextBox1.Name = "TextBox1";
            TextBox1.Size = new System.Drawing.Size(647, 373);
            TextBox1.TabIndex = 0;
            // 
            // Insted
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 12.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(672, 397);
            Controls.Add(TextBox1);
            Name = "Insted";
            ShowInTaskbar = false;
            Text = "Insted";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual System.Windows.Forms.TextBox TextBox1 { get; set; }

        private void Insted_Load(object sender, System.EventArgs e)
        {
            ControlBox = false;
            BackColor = System.Drawing.Color.White;
            TopMost = true;
            Text = "YuzuToolInstallLog";
            TextBox1.Width = Width;
            TextBox1.Height = Height;
        }
    }
}
