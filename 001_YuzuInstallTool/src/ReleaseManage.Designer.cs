namespace Yuzu_Install_Tool
{
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using Microsoft.VisualBasic.CompilerServices;
    using Yuzu_Install_Tool.My;

    [DesignerGenerated()]
    public partial class ReleaseManage : Form
    {
        // Form 重写 Dispose，以清理组件列表。
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && this.components != null)
                {
                    this.components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        // 运行 Windows 窗体设计器所必需的
        private System.ComponentModel.IContainer components;

        // 注意: 以下过程是 Windows 窗体设计器所必需的
        // 可以使用 Windows 窗体设计器对此过程进行修改。
        // 不要使用代码编辑器修改它。
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            this.ListBox1 = new ListBox();
            this.ListBox2 = new ListBox();
            this.Button1 = new Button();
            this.Button2 = new Button();
            this.Label2 = new Label();
            this.Button3 = new Button();
            this.Button4 = new Button();
            this.Button5 = new Button();
            this.Panel1 = new Panel();
            this.Button6 = new Button();
            this.Button7 = new Button();
            this.Button8 = new Button();
            SuspendLayout();
            // ListBox1
            // 
            this.ListBox1.BorderStyle = BorderStyle.None;
            this.ListBox1.Font = new Font("微软雅黑 Light", 14.25f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.ListBox1.FormattingEnabled = true;
            this.ListBox1.ItemHeight = 25;
            this.ListBox1.Location = new Point(51, 91);
            this.ListBox1.Name = "ListBox1";
            this.ListBox1.Size = new Size(122, 275);
            this.ListBox1.TabIndex = 1;
            // 
            // ListBox2
            // 
            this.ListBox2.BorderStyle = BorderStyle.None;
            this.ListBox2.Font = new Font("微软雅黑 Light", 14.25f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.ListBox2.FormattingEnabled = true;
            this.ListBox2.ItemHeight = 25;
            this.ListBox2.Location = new Point(179, 91);
            this.ListBox2.Name = "ListBox2";
            this.ListBox2.Size = new Size(607, 275);
            this.ListBox2.TabIndex = 2;
            // 
            // Button1
            // 
            this.Button1.FlatAppearance.BorderSize = 0;
            this.Button1.FlatAppearance.MouseDownBackColor = Color.White;
            this.Button1.FlatStyle = FlatStyle.Flat;
            this.Button1.Font = new Font("微软雅黑 Light", 10.5f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.Button1.ForeColor = Color.Red;
            this.Button1.Location = new Point(682, 12);
            this.Button1.Name = "Button1";
            this.Button1.Size = new Size(100, 30);
            this.Button1.TabIndex = 5;
            this.Button1.Text = "卸载选中项";
            this.Button1.UseVisualStyleBackColor = true;
            // 
            // Button2
            // 
            this.Button2.FlatAppearance.BorderSize = 0;
            this.Button2.FlatAppearance.MouseDownBackColor = Color.White;
            this.Button2.FlatStyle = FlatStyle.Flat;
            this.Button2.Font = new Font("微软雅黑 Light", 10.5f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.Button2.Location = new Point(470, 12);
            this.Button2.Name = "Button2";
            this.Button2.Size = new Size(100, 30);
            this.Button2.TabIndex = 6;
            this.Button2.Text = "检查更新";
            this.Button2.UseVisualStyleBackColor = true;
            // 
            // Label2
            // 
            this.Label2.AutoSize = true;
            this.Label2.BackColor = Color.White;
            this.Label2.Font = new Font("微软雅黑 Light", 12f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.Label2.ForeColor = SystemColors.MenuHighlight;
            this.Label2.Location = new Point(534, 0);
            this.Label2.Name = "Label2";
            this.Label2.Size = new Size(0, 21);
            this.Label2.TabIndex = 7;
            // 
            // Button3
            // 
            this.Button3.FlatAppearance.BorderSize = 0;
            this.Button3.FlatAppearance.MouseDownBackColor = Color.White;
            this.Button3.FlatStyle = FlatStyle.Flat;
            this.Button3.Font = new Font("微软雅黑 Light", 10.5f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.Button3.Location = new Point(364, 12);
            this.Button3.Name = "Button3";
            this.Button3.Size = new Size(100, 30);
            this.Button3.TabIndex = 8;
            this.Button3.Text = "选择升级包";
            this.Button3.UseVisualStyleBackColor = true;
            // 
            // Button4
            // 
            this.Button4.FlatAppearance.BorderSize = 0;
            this.Button4.FlatAppearance.MouseDownBackColor = Color.White;
            this.Button4.FlatStyle = FlatStyle.Flat;
            this.Button4.Font = new Font("微软雅黑 Light", 10.5f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.Button4.Location = new Point(258, 12);
            this.Button4.Name = "Button4";
            this.Button4.Size = new Size(100, 30);
            this.Button4.TabIndex = 9;
            this.Button4.Text = "最新升级包";
            this.Button4.UseVisualStyleBackColor = true;
            // 
            // Button5
            // 
            this.Button5.FlatAppearance.BorderSize = 0;
            this.Button5.FlatAppearance.MouseDownBackColor = Color.White;
            this.Button5.FlatStyle = FlatStyle.Flat;
            this.Button5.Font = new Font("微软雅黑 Light", 10.5f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.Button5.Location = new Point(46, 12);
            this.Button5.Name = "Button5";
            this.Button5.Size = new Size(100, 30);
            this.Button5.TabIndex = 10;
            this.Button5.Text = "导入(Beta)";
            this.Button5.UseVisualStyleBackColor = true;
            // 
            // Panel1
            // 
            this.Panel1.BorderStyle = BorderStyle.FixedSingle;
            this.Panel1.Location = new Point(12, 62);
            this.Panel1.Name = "Panel1";
            this.Panel1.Size = new Size(790, 1);
            this.Panel1.TabIndex = 11;
            // 
            // Button6
            // 
            this.Button6.FlatAppearance.BorderSize = 0;
            this.Button6.FlatAppearance.MouseDownBackColor = Color.White;
            this.Button6.FlatStyle = FlatStyle.Flat;
            this.Button6.Font = new Font("微软雅黑 Light", 10.5f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.Button6.ForeColor = Color.MediumSeaGreen;
            this.Button6.Location = new Point(636, 336);
            this.Button6.Name = "Button6";
            this.Button6.Size = new Size(150, 30);
            this.Button6.TabIndex = 12;
            this.Button6.Text = "取消关联选中项";
            this.Button6.UseVisualStyleBackColor = true;
            // 
            // Button7
            // 
            this.Button7.FlatAppearance.BorderSize = 0;
            this.Button7.FlatAppearance.MouseDownBackColor = Color.White;
            this.Button7.FlatStyle = FlatStyle.Flat;
            this.Button7.Font = new Font("微软雅黑 Light", 10.5f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.Button7.Location = new Point(152, 12);
            this.Button7.Name = "Button7";
            this.Button7.Size = new Size(100, 30);
            this.Button7.TabIndex = 13;
            this.Button7.Text = "版本转换器";
            this.Button7.UseVisualStyleBackColor = true;
            // 
            // Button8
            // 
            this.Button8.FlatAppearance.BorderSize = 0;
            this.Button8.FlatAppearance.MouseDownBackColor = Color.White;
            this.Button8.FlatStyle = FlatStyle.Flat;
            this.Button8.Font = new Font("微软雅黑 Light", 10.5f, (FontStyle)FontStyle.Regular, (GraphicsUnit)GraphicsUnit.Point, (byte)134);
            this.Button8.Location = new Point(576, 12);
            this.Button8.Name = "Button8";
            this.Button8.Size = new Size(100, 30);
            this.Button8.TabIndex = 14;
            this.Button8.Text = "更新固件key";
            this.Button8.UseVisualStyleBackColor = true;
            // 
            // ReleaseManage
            // 
            this.AutoScaleDimensions = new SizeF(6f, 12f);
            this.AutoScaleMode = AutoScaleMode.Font;
            this.ClientSize = new Size(814, 425);
            this.Controls.Add(this.Button8);
            this.Controls.Add(this.Button7);
            this.Controls.Add(this.Button6);
            this.Controls.Add(this.Panel1);
            this.Controls.Add(this.Button5);
            this.Controls.Add(this.Button4);
            this.Controls.Add(this.Button3);
            this.Controls.Add(this.Label2);
            this.Controls.Add(this.Button2);
            this.Controls.Add(this.Button1);
            this.Controls.Add(this.ListBox2);
            this.Controls.Add(this.ListBox1);
            this.Name = "ReleaseManage";
            this.StartPosition = FormStartPosition.CenterScreen;
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual ListBox ListBox1
        {
            get
            {
                return this._ListBox1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj0 = new EventHandler(this.ListBox1_SelectedIndexChanged);
                EventHandler obj1 = new EventHandler(this.ListBox1_DoubleClick);
                if (this._ListBox1 != null)
                {
                    this._ListBox1.SelectedIndexChanged -= obj0;
                    this._ListBox1.DoubleClick -= obj1;
                }

                this._ListBox1 = value;
                if (this._ListBox1 != null)
                {
                    this._ListBox1.SelectedIndexChanged += obj0;
                    this._ListBox1.DoubleClick += obj1;
                }
            }
        }

        private ListBox _ListBox1;

        internal virtual ListBox ListBox2
        {
            get
            {
                return this._ListBox2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj0 = new EventHandler(this.ListBox2_SelectedIndexChanged);
                EventHandler obj1 = new EventHandler(this.ListBox2_DoubleClick);
                if (this._ListBox2 != null)
                {
                    this._ListBox2.SelectedIndexChanged -= obj0;
                    this._ListBox2.DoubleClick -= obj1;
                }

                this._ListBox2 = value;
                if (this._ListBox2 != null)
                {
                    this._ListBox2.SelectedIndexChanged += obj0;
                    this._ListBox2.DoubleClick += obj1;
                }
            }
        }

        private ListBox _ListBox2;

        internal virtual Button Button1
        {
            get
            {
                return this._Button1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj0 = new EventHandler(this.Button1_Click);
                if (this._Button1 != null)
                {
                    this._Button1.Click -= obj0;
                }

                this._Button1 = value;
                if (this._Button1 != null)
                {
                    this._Button1.Click += obj0;
                }
            }
        }

        private Button _Button1;

        internal virtual Button Button2
        {
            get
            {
                return this._Button2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj0 = new EventHandler(this.Button2_Click);
                if (this._Button2 != null)
                {
                    this._Button2.Click -= obj0;
                }

                this._Button2 = value;
                if (this._Button2 != null)
                {
                    this._Button2.Click += obj0;
                }
            }
        }

        private Button _Button2;

        internal virtual Label Label2
        {
            get
            {
                return this._Label2;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Label2 = value;
            }
        }

        private Label _Label2;

        internal virtual Button Button3
        {
            get
            {
                return this._Button3;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj0 = new EventHandler(this.Button3_Click);
                if (this._Button3 != null)
                {
                    this._Button3.Click -= obj0;
                }

                this._Button3 = value;
                if (this._Button3 != null)
                {
                    this._Button3.Click += obj0;
                }
            }
        }

        private Button _Button3;

        internal virtual Button Button4
        {
            get
            {
                return this._Button4;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj0 = new EventHandler(this.Button4_Click);
                if (this._Button4 != null)
                {
                    this._Button4.Click -= obj0;
                }

                this._Button4 = value;
                if (this._Button4 != null)
                {
                    this._Button4.Click += obj0;
                }
            }
        }

        private Button _Button4;

        internal virtual Button Button5
        {
            get
            {
                return this._Button5;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj0 = new EventHandler(this.Button5_Click);
                if (this._Button5 != null)
                {
                    this._Button5.Click -= obj0;
                }

                this._Button5 = value;
                if (this._Button5 != null)
                {
                    this._Button5.Click += obj0;
                }
            }
        }

        private Button _Button5;

        internal virtual Panel Panel1
        {
            get
            {
                return this._Panel1;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                this._Panel1 = value;
            }
        }

        private Panel _Panel1;

        internal virtual Button Button6
        {
            get
            {
                return this._Button6;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj0 = new EventHandler(this.Button6_Click);
                if (this._Button6 != null)
                {
                    this._Button6.Click -= obj0;
                }

                this._Button6 = value;
                if (this._Button6 != null)
                {
                    this._Button6.Click += obj0;
                }
            }
        }

        private Button _Button6;

        internal virtual Button Button7
        {
            get
            {
                return this._Button7;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj0 = new EventHandler(this.Button7_Click);
                if (this._Button7 != null)
                {
                    this._Button7.Click -= obj0;
                }

                this._Button7 = value;
                if (this._Button7 != null)
                {
                    this._Button7.Click += obj0;
                }
            }
        }

        private Button _Button7;

        internal virtual Button Button8
        {
            get
            {
                return this._Button8;
            }

            [MethodImpl(MethodImplOptions.Synchronized)]
            set
            {
                EventHandler obj0 = new EventHandler(this.Button8_Click);
                if (this._Button8 != null)
                {
                    this._Button8.Click -= obj0;
                }

                this._Button8 = value;
                if (this._Button8 != null)
                {
                    this._Button8.Click += obj0;
                }
            }
        }

        private Button _Button8;
    }
}
