using System.ComponentModel;
using System.Diagnostics;

namespace Yuzu_Install_Tool
{
    [Microsoft.VisualBasic.CompilerServices.DesignerGenerated]
    public class MsgS : System.Windows.Forms.Form
    {
        private IContainer components;

        public MsgS()
        {
            Load += MsgS_Load;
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
            SuspendLayout();
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Font = new System.Drawing.Font("微软雅黑 Light", 15.0f, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, 134);
            Label1.Location = new System.Drawing.Point(47, 8);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(0, 27);
            Label1.TabIndex = 0;
            // 
            // Button1
            // 
            Button1.FlatAppearance.BorderSize = 0;
            Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White;
            Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            Button1.Font = new System.Drawing.Font("微软雅黑 Light", 12.0f);
            Button1.Location = new System.Drawing.Point(272, 75);
            Button1.Name = "Button1";
            Button1.Size = new System.Drawing.Size(83, 34);
            Button1.TabIndex = 1;
            Button1.Text = "关闭";
            Button1.UseVisualStyleBackColor = true;
            Button1.Click += Button1_Click;
            // 
            // MsgS
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6.0f, 12.0f);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(367, 121);
            Controls.Add(Button1);
            Controls.Add(Label1);
            Name = "MsgS";
            ShowInTaskbar = false;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterParent;
            Text = "MsgS";
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual System.Windows.Forms.Label Label1 { get; set; }
        internal virtual System.Windows.Forms.Button Button1 { get; set; }

        private void MsgS_Load(object sender, System.EventArgs e)
        {
            MaximizeBox = false;
            MinimizeBox = false;
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            ControlBox = false;
            BackColor = System.Drawing.Color.White;
        }

        private void Button1_Click(object sender, System.EventArgs e)
        {
            Close();
        }
    }
}
