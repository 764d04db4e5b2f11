using System.ComponentModel;
using System.Diagnostics;

namespace Yuzu_Install_Tool
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public class HTTPError : System.Windows.Forms.Form
    {
        private IContainer components;

        public HTTPError()
        {
            Load += HTTPError_Load;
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
            Label1 = new System.Windows.Forms.Label();
            Button1 = new System.Windows.Forms.Button();
            Label2 = new System.Windows.Forms.Label();
            ((ISupportInitialize)PictureBox1).BeginInit();
            SuspendLayout();
            // 
            // PictureBox1
            // 
            PictureBox1.Location = new System.Drawing.Point(55, 98);
            PictureBox1.Name = "PictureBox1";
            PictureBox1.Size = new System.Drawing.Size(90, 90);
            PictureBox1.TabIndex = 0;
            PictureBox1.TabStop = false;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Font = new System.Drawing.Font("微软雅黑 Light", 24.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Label1.Location = new System.Drawing.Point(48, 20);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(270, 41);
            Label1.TabIndex = 1;
            Label1.Text = "程序故障( •̀ ω •́ )y";
            // 
            // Button1
            // 
            Button1.FlatAppearance.BorderSize = 0;
            Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White;
            Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(224, 224, 224);
            Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Button1.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Button1.ForeColor = System.Drawing.Color.DeepSkyBlue;
            Button1.Location = new System.Drawing.Point(179, 139);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(154, 34);
            Button1.TabIndex = 2;
            Button1.Text = "打开PinEapple";
            Button1.UseVisualStyleBackColor = true;
            Button1.Click += Button1_Click;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Label2.Location = new System.Drawing.Point(51, 61);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(218, 21);
            Label2.TabIndex = 3;
            Label2.Text = "点击按钮，选择最高版本下载";
            // 
            // HTTPError
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 12.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(389, 240);
            Controls.Add(Label2);
            Controls.Add(Button1);
            Controls.Add(Label1);
            Controls.Add(PictureBox1);
            Name = "HTTPError";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "HTTPError";
            ((ISupportInitialize)PictureBox1).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual System.Windows.Forms.PictureBox PictureBox1 { get; set; }
        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        internal virtual System.Windows.Forms.Button Button1 { get; set; }

        private void HTTPError_Load(object sender, System.EventArgs e)
        {
            MaximizeBox = false;
            MinimizeBox = false;
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            BackColor = System.Drawing.Color.White;
            Text = "";
            PictureBox1.ImageLocation = System.Windows.Forms.Application.StartupPath + @"\Bin\Err.png";
            PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
        }

        private void Button1_Click(object sender, System.EventArgs e)
        {
            System.Diagnostics.Process.Start("https://pineappleea.github.io/");
            Close();
        }

        internal virtual System.Windows.Forms.Label Label2 { get; set; }
    }
}
