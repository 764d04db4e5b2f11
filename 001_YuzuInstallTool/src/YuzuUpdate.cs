/*
 * Asks the user to confirm replacing one installed version with another, then performs the
 * replacement. The load handler compares the two version texts numerically. It shows a downgrade
 * warning or an upgrade tip, or it refuses an identical version and closes. Confirming shows the
 * YuzuUpdateLog form and appends each step to its text box. It then clears the old files, extracts
 * the package with a bundled WinRAR, moves the registry entry from the old version name to the new
 * one and restarts the application. The versions and the Tag values holding the install folder and
 * package path come from Label2 and Label3, so they must be filled in before the form is shown.
 */
using System;
using System.Diagnostics;
using System.Threading;
using System.Windows.Forms;
using Microsoft.Win32;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.ComponentModel;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using Yuzu_Install_Tool.My;
using Yuzu_Install_Tool.My.Resources;
using FileSystem = Microsoft.VisualBasic.FileIO.FileSystem;
using Conversions = Microsoft.VisualBasic.CompilerServices.Conversions;

namespace Yuzu_Install_Tool
{
	[DesignerGenerated]
	public class YuzuUpdate : Form
	{
		/// <summary>
		/// The load handler runs when the form is shown. By then the caller can have set the labels
		/// that it reads.
		/// </summary>
		public YuzuUpdate()
		{
			base.Load += new EventHandler(this.YuzuUpdate_Load);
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
			this.Button2 = new System.Windows.Forms.Button();
			this.Button1 = new System.Windows.Forms.Button();
			this.Label1 = new System.Windows.Forms.Label();
			this.Label2 = new System.Windows.Forms.Label();
			this.Label3 = new System.Windows.Forms.Label();
			this.Label4 = new System.Windows.Forms.Label();
			this.Label5 = new System.Windows.Forms.Label();
			this.Label6 = new System.Windows.Forms.Label();
			base.SuspendLayout();
			this.Button2.FlatAppearance.BorderSize = 0;
			this.Button2.FlatAppearance.MouseDownBackColor = Color.White;
			this.Button2.FlatStyle = FlatStyle.Flat;
			this.Button2.Font = new Font("微软雅黑 Light", 12f, FontStyle.Regular, GraphicsUnit.Point, 134);
			this.Button2.Location = new Point(236, 97);
			this.Button2.Name = "Button2";
			this.Button2.Size = new Size(72, 31);
			this.Button2.TabIndex = 5;
			this.Button2.Text = "不";
			this.Button2.UseVisualStyleBackColor = true;
			this.Button1.FlatAppearance.BorderSize = 0;
			this.Button1.FlatAppearance.MouseDownBackColor = Color.White;
			this.Button1.FlatStyle = FlatStyle.Flat;
			this.Button1.Font = new Font("微软雅黑 Light", 12f, FontStyle.Regular, GraphicsUnit.Point, 134);
			this.Button1.Location = new Point(314, 97);
			this.Button1.Name = "Button1";
			this.Button1.Size = new Size(92, 31);
			this.Button1.TabIndex = 4;
			this.Button1.Text = "心已";
			this.Button1.UseVisualStyleBackColor = true;
			this.Label1.AutoSize = true;
			this.Label1.Font = new Font("等线 Light", 15.75f, FontStyle.Regular, GraphicsUnit.Point, 134);
			this.Label1.Location = new Point(43, 20);
			this.Label1.Name = "Label1";
			this.Label1.Size = new Size(94, 22);
			this.Label1.TabIndex = 3;
			this.Label1.Text = "确实要将";
			this.Label2.AutoSize = true;
			this.Label2.Font = new Font("等线 Light", 15.75f, FontStyle.Regular, GraphicsUnit.Point, 134);
			this.Label2.Location = new Point(143, 20);
			this.Label2.Name = "Label2";
			this.Label2.Size = new Size(54, 22);
			this.Label2.TabIndex = 6;
			this.Label2.Text = "0000";
			this.Label3.AutoSize = true;
			this.Label3.Font = new Font("等线 Light", 15.75f, FontStyle.Regular, GraphicsUnit.Point, 134);
			this.Label3.Location = new Point(282, 20);
			this.Label3.Name = "Label3";
			this.Label3.Size = new Size(54, 22);
			this.Label3.TabIndex = 8;
			this.Label3.Text = "0000";
			this.Label4.AutoSize = true;
			this.Label4.Font = new Font("等线 Light", 15.75f, FontStyle.Regular, GraphicsUnit.Point, 134);
			this.Label4.Location = new Point(203, 20);
			this.Label4.Name = "Label4";
			this.Label4.Size = new Size(73, 22);
			this.Label4.TabIndex = 7;
			this.Label4.Text = "升级为";
			this.Label5.AutoSize = true;
			this.Label5.Font = new Font("等线 Light", 15.75f, FontStyle.Regular, GraphicsUnit.Point, 134);
			this.Label5.Location = new Point(342, 20);
			this.Label5.Name = "Label5";
			this.Label5.Size = new Size(31, 22);
			this.Label5.TabIndex = 9;
			this.Label5.Text = "？";
			this.Label6.AutoSize = true;
			this.Label6.Font = new Font("等线 Light", 12f, FontStyle.Regular, GraphicsUnit.Point, 134);
			this.Label6.ForeColor = Color.FromArgb(64, 64, 64);
			this.Label6.Location = new Point(44, 54);
			this.Label6.Name = "Label6";
			this.Label6.Size = new Size(28, 17);
			this.Label6.TabIndex = 10;
			this.Label6.Text = "Tip";
			base.AutoScaleDimensions = new SizeF(6f, 12f);
			base.AutoScaleMode = AutoScaleMode.Font;
			base.ClientSize = new Size(425, 147);
			base.Controls.Add(this.Label6);
			base.Controls.Add(this.Label5);
			base.Controls.Add(this.Label3);
			base.Controls.Add(this.Label4);
			base.Controls.Add(this.Label2);
			base.Controls.Add(this.Button2);
			base.Controls.Add(this.Button1);
			base.Controls.Add(this.Label1);
			this.Name = "YuzuUpdate";
			base.ShowInTaskbar = false;
			base.StartPosition = FormStartPosition.CenterParent;
			this.Text = " ";
			base.ResumeLayout(false);
			base.PerformLayout();
		}

		/// <summary>
		/// The setter detaches Button2_Click from the previous button and attaches it to the new
		/// one. The assignment in InitializeComponent is therefore what wires up the click.
		/// </summary>
		internal virtual Button Button2
		{
			[CompilerGenerated]
			get
			{
				return this._Button2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[CompilerGenerated]
			set
			{
				EventHandler value2 = new EventHandler(this.Button2_Click);
				if (this._Button2 != null)
				{
					this._Button2.Click -= value2;
				}
				this._Button2 = value;
				if (this._Button2 != null)
				{
					this._Button2.Click += value2;
				}
			}
		}

		internal virtual Button Button1
		{
			[CompilerGenerated]
			get
			{
				return this._Button1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[CompilerGenerated]
			set
			{
				// Button1_Click follows whatever button is assigned here, in the same way as
				// Button2.
				EventHandler value2 = new EventHandler(this.Button1_Click);
				if (this._Button1 != null)
				{
					this._Button1.Click -= value2;
				}
				this._Button1 = value;
				if (this._Button1 != null)
				{
					this._Button1.Click += value2;
				}
			}
		}

		internal virtual Label Label1
		{
			[CompilerGenerated]
			get
			{
				return this._Label1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[CompilerGenerated]
			set
			{
				this._Label1 = value;
			}
		}

		internal virtual Label Label2
		{
			[CompilerGenerated]
			get
			{
				return this._Label2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[CompilerGenerated]
			set
			{
				this._Label2 = value;
			}
		}

		internal virtual Label Label3
		{
			[CompilerGenerated]
			get
			{
				return this._Label3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[CompilerGenerated]
			set
			{
				this._Label3 = value;
			}
		}

		internal virtual Label Label4
		{
			[CompilerGenerated]
			get
			{
				return this._Label4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[CompilerGenerated]
			set
			{
				this._Label4 = value;
			}
		}

		internal virtual Label Label5
		{
			[CompilerGenerated]
			get
			{
				return this._Label5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[CompilerGenerated]
			set
			{
				this._Label5 = value;
			}
		}

		internal virtual Label Label6
		{
			[CompilerGenerated]
			get
			{
				return this._Label6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			[CompilerGenerated]
			set
			{
				this._Label6 = value;
			}
		}

		/// <summary>
		/// Label2 and Label3 both start as "0000", so a form shown without setting them sees equal
		/// versions and closes at once. For example, with Label2 "1000" and Label3 "999", 1000 &gt;
		/// 999, so the downgrade warning goes into Label6 and the form stays open.
		/// </summary>
		private void YuzuUpdate_Load(object sender, EventArgs e)
		{
			base.MaximizeBox = false;
			base.MinimizeBox = false;
			base.FormBorderStyle = FormBorderStyle.FixedDialog;
			base.ControlBox = false;
			base.BackColor = Color.White;
			// The versions are compared as numbers, so that "999" comes before "1000".
			if (Conversion.Val(this.Label2.Text) > Conversion.Val(this.Label3.Text))
			{
				this.Label6.Text = "降低版本可能会出现问题";
				return;
			}
			// Equal versions show a modal MsgS dialog, and then this form closes from inside its
			// own Load. Val returns 0 for text without a leading number, so two non-numeric labels
			// count as equal.
			if (Conversion.Val(this.Label2.Text) == Conversion.Val(this.Label3.Text))
			{
				MsgS msgS = new MsgS();
				msgS.Label1.Text = "不可以安装同一版本";
				msgS.Text = " ";
				msgS.ShowDialog();
				base.Close();
				return;
			}
			if (Conversion.Val(this.Label2.Text) < Conversion.Val(this.Label3.Text))
			{
				this.Label6.Text = "升级版本将保留用户数据";
			}
		}

		/// <summary>
		/// Cancelling closes the dialog without touching files or the registry.
		/// </summary>
		private void Button2_Click(object sender, EventArgs e)
		{
			base.Close();
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void Button1_Click(object sender, EventArgs e)
		{
			// All steps run in order on the UI thread, writing to the shared default instance of
			// the log form.
			MyProject.Forms.YuzuUpdateLog.Show();
			string installFolder = Conversions.ToString(this.Label2.Tag);
			string package = Conversions.ToString(this.Label3.Tag);
			MyProject.Forms.YuzuUpdateLog.TextBox1.AppendText("删除全部旧的组件...\r\n\r\n");
			Thread.Sleep(500);
			// GetFiles lists only the files directly inside the install folder. Subfolders other
			// than plugins are left in place, while plugins below is removed together with
			// everything in it.
			foreach (string file in MyProject.Computer.FileSystem.GetFiles(installFolder + "\\"))
			{
				File.Delete(file);
				MyProject.Forms.YuzuUpdateLog.TextBox1.AppendText("删除文件 -- " + file + "\r\n");
			}
			if (Directory.Exists(installFolder + "\\plugins"))
			{
				Directory.Delete(installFolder + "\\plugins", true);
				MyProject.Forms.YuzuUpdateLog.TextBox1.AppendText("删除文件夹 -- " + installFolder + "\\plugins\r\n\r\n");
			}
			// The archive is extracted into the parent of the install folder, so it is expected to
			// contain the install folder itself. A trailing backslash is stripped so the path ends
			// in exactly one backslash when it is passed on; it is written doubled before the
			// closing quote, which a single backslash would escape.
			string parentFolder = MyProject.Computer.FileSystem.GetParentPath(installFolder);
			// For an install folder of D:\Emu\yuzu, the parent is D:\Emu and the arguments become
			// x "package" "D:\Emu\\". For D:\yuzu, the parent D:\ is first cut to D:.
			if (Operators.CompareString(Strings.Right(parentFolder, 1), "\\", false) == 0)
			{
				parentFolder = Strings.Left(parentFolder, checked(Strings.Len(parentFolder) - 1));
			}
			MyProject.Forms.YuzuUpdateLog.TextBox1.AppendText("解压新的组件...\r\n");
			Process process = new Process();
			process.StartInfo.FileName = Application.StartupPath + "\\Bin\\WinRAR.exe";
			// WinRAR's "x" command extracts with full paths. Both paths are quoted to allow spaces
			// in them. A failed extraction is reported, and the old version stays registered.
			process.StartInfo.Arguments = " x \"" + package + "\" \"" + parentFolder + "\\\\\"";
			process.StartInfo.WindowStyle = ProcessWindowStyle.Hidden;
			process.Start();
			process.WaitForExit();
			if (process.ExitCode != 0)
			{
				MyProject.Forms.YuzuUpdateLog.Hide();
				Interaction.MsgBox(package, MsgBoxStyle.Critical, "解压失败，已中止更新");
				return;
			}
			// Each installed version is a subkey of HKCU\SOFTWARE\YuzuTool named by its version
			// text. The new key is created before the old one is removed. DeleteSubKey throws if
			// no key named by Label2.Text exists, and in that case the InstallFolder value below
			// is not written.
			RegistryKey softwareKey = MyProject.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE", true);
			RegistryKey versionKey = softwareKey.OpenSubKey("YuzuTool", true).CreateSubKey(this.Label3.Text, true);
			softwareKey.OpenSubKey("YuzuTool", true).DeleteSubKey(this.Label2.Text);
			// The same folder is recorded for the new version, because the extraction placed the
			// new files back into it.
			versionKey.SetValue("InstallFolder", installFolder);
			MyProject.Forms.YuzuUpdateLog.Hide();
			Interaction.MsgBox("更新完成.ヾ(≧▽≦*)o", MsgBoxStyle.OkOnly, "重启软件生效");
			// A new process of this executable is started and the current one ends, as the message
			// box tells the user a restart is needed.
			Process.Start(Application.ExecutablePath);
			ProjectData.EndApp();
		}

		private IContainer components;

		/// <summary>
		/// Each backing field is reached only through its property, so any assignment goes through
		/// the setter that rewires the click handler.
		/// </summary>
		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Button2")]
		private Button _Button2;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Button1")]
		private Button _Button1;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label1")]
		private Label _Label1;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label2")]
		private Label _Label2;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label3")]
		private Label _Label3;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label4")]
		private Label _Label4;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label5")]
		private Label _Label5;

		[DebuggerBrowsable(DebuggerBrowsableState.Never)]
		[AccessedThroughProperty("Label6")]
		private Label _Label6;
	}
}
