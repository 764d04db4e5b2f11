using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using HtmlAgilityPack;
using Yuzu_Install_Tool.My;

namespace Yuzu_Install_Tool
{
    [DesignerGenerated]
    public class VerList : Form
    {
        private IContainer components;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("TextBox1")]
        private TextBox _TextBox1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("ComboBox1")]
        private ComboBox _ComboBox1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Button1")]
        private Button _Button1;

        [DebuggerBrowsable(DebuggerBrowsableState.Never)]
        [AccessedThroughProperty("Label1")]
        private Label _Label1;

        public VerList()
        {
            Load += VerList_Load;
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
            TextBox1 = new TextBox();
            ComboBox1 = new ComboBox();
            Button1 = new Button();
            Label1 = new Label();
            SuspendLayout();
            TextBox1.Location = new Point(0, 0);
            TextBox1.Name = "TextBox1";
            TextBox1.Size = new Size(25, 21);
            TextBox1.TabIndex = 0;
            TextBox1.Visible = false;
            ComboBox1.DropDownStyle = ComboBoxStyle.DropDownList;
            ComboBox1.FlatStyle = FlatStyle.Flat;
            ComboBox1.Font = new Font("微软雅黑 Light", 12f, FontStyle.Regular, GraphicsUnit.Point, 134);
            ComboBox1.FormattingEnabled = true;
            ComboBox1.Location = new Point(55, 61);
            ComboBox1.Name = "ComboBox1";
            ComboBox1.Size = new Size(239, 29);
            ComboBox1.TabIndex = 1;
            Button1.FlatAppearance.BorderSize = 0;
            Button1.FlatAppearance.MouseDownBackColor = Color.White;
            Button1.FlatStyle = FlatStyle.Flat;
            Button1.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
            Button1.ForeColor = Color.DeepSkyBlue;
            Button1.Location = new Point(320, 106);
            Button1.Name = "Button1";
            Button1.Size = new Size(83, 30);
            Button1.TabIndex = 2;
            Button1.Text = "Go!";
            Button1.UseVisualStyleBackColor = true;
            Label1.AutoSize = true;
            Label1.Font = new Font("微软雅黑 Light", 24f, FontStyle.Regular, GraphicsUnit.Point, 134);
            Label1.Location = new Point(48, -2);
            Label1.Name = "Label1";
            Label1.Size = new Size(114, 41);
            Label1.TabIndex = 3;
            Label1.Text = "可选性";
            AutoScaleDimensions = new SizeF(6f, 12f);
            AutoScaleMode = AutoScaleMode.Font;
            ClientSize = new Size(433, 176);
            Controls.Add(Label1);
            Controls.Add(Button1);
            Controls.Add(ComboBox1);
            Controls.Add(TextBox1);
            Name = "VerList";
            ShowInTaskbar = false;
            StartPosition = FormStartPosition.CenterParent;
            ResumeLayout(false);
            PerformLayout();
        }

        internal virtual TextBox TextBox1
        {
            get => _TextBox1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _TextBox1 = value;
        }

        internal virtual ComboBox ComboBox1
        {
            get => _ComboBox1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _ComboBox1 = value;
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

        internal virtual Label Label1
        {
            get => _Label1;

            [MethodImpl(MethodImplOptions.Synchronized)]
            set => _Label1 = value;
        }

        private void VerList_Load(object sender, EventArgs e)
        {
            MaximizeBox = false;
            MinimizeBox = false;
            FormBorderStyle = FormBorderStyle.FixedDialog;
            BackColor = Color.White;
            ComboBox1.Items.Clear();
            try
            {
                HtmlWeb htmlWeb = new HtmlWeb();
                HtmlAgilityPack.HtmlDocument htmlDocument = htmlWeb.Load(MySettingsProperty.Settings.VersionPage);
                HtmlNode documentNode = htmlDocument.DocumentNode;
                HtmlNodeCollection htmlNodeCollection = documentNode.SelectNodes("/html/body/div[2]/div/div[2]");
                foreach (HtmlNode htmlNode in htmlNodeCollection)
                    TextBox1.Text = htmlNode.InnerText
                        .Replace("Yuzu EA", "\r\nYuzu EA")
                        .Replace("\t", "");
                var lines = TextBox1.Lines;
                foreach (var line in lines)
                {
                    if (Strings.InStr(line, "Yuzu EA", CompareMethod.Binary) == 0) continue;
                    ComboBox1.Items.Add(line);
                }

                ComboBox1.SelectedIndex = 0;
            }
            catch (Exception ex)
            {
                ProjectData.SetProjectError(ex);
                Hide();
                MyProject.Forms.HTTPError.ShowDialog();
                Close();
                ProjectData.ClearProjectError();
            }
        }

        private void Button1_Click(object sender, EventArgs e)
        {
            var build = Strings.Right(ComboBox1.SelectedItem.ToString(), 4);
            Process.Start("https://github.com/pineappleEA/pineapple-src/releases/download/EA-" + build + "/Windows-Yuzu-EA-" + build + ".7z");
            Close();
        }
    }
}
