/*
 * Provides the progress window for an update: a single multiline text box. YuzuUpdate's confirm
 * handler shows this window, appends each deleted file and step to it, and hides it when the
 * update finishes or extraction fails.
 */
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic.CompilerServices;
using Yuzu_Install_Tool.My.Resources;
using System.Windows.Forms;

namespace Yuzu_Install_Tool
{
	[DesignerGenerated]
	public     class YuzuUpdateLog : Form
	{
		       public YuzuUpdateLog()
		{
			base.Load += new EventHandler(this.YuzuUpdateLog_Load);
			this.InitializeComponent();
		}

		[DebuggerNonUserCode]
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

		[DebuggerStepThrough]
		    private void InitializeComponent()
		{
			this.TextBox1 = new System.Windows.Forms.TextBox();
			base.SuspendLayout();
			this.TextBox1.Location = new Point(12, 12);
			this.TextBox1.Multiline = true;
			this.TextBox1.Name = "TextBox1";
			this.TextBox1.Size = new Size(519, 281);
			this.TextBox1.TabIndex = 0;
			base.AutoScaleDimensions = new SizeF(6f, 12f);
			base.AutoScaleMode = AutoScaleMode.Font;
			base.ClientSize = new Size(543, 305);
			base.Controls.Add(this.TextBox1);
			this.Name = "YuzuUpdateLog";
			base.ShowInTaskbar = false;
			base.StartPosition = FormStartPosition.CenterScreen;
			this.Text = "YuzuUpdateLog";
			base.ResumeLayout(false);
			base.PerformLayout();
		}

		             /// <summary>
		             /// Written to directly from YuzuUpdate.Button1_Click through AppendText.
		             /// </summary>
		             internal virtual TextBox TextBox1
		{
			[CompilerGenerated]
			get
			{
				return this._TextBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[CompilerGenerated]
			set
			{
				this._TextBox1 = value;
			}
		}

		/// <summary>
		/// The border is fixed and the minimize and maximize boxes are removed. Unlike YuzuUpdate,
		/// the control box is kept.
		/// </summary>
		private void YuzuUpdateLog_Load(object sender, EventArgs e)
		{
			base.MaximizeBox = false;
			base.MinimizeBox = false;
			base.BackColor = Color.White;
			base.FormBorderStyle = FormBorderStyle.FixedDialog;
		}

		private IContainer components;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("TextBox1")]
		private TextBox _TextBox1;
	}
}
