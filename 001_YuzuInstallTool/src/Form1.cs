/*
 * Runs the main window of an installer tool as a five-page wizard held in one tab control. The tab
 * strip sits above the visible area, so pages change only when handlers set
 * TabControl1.SelectedIndex. Page 0 is a menu. Pages 1 to 3 collect an archive path, a firmware
 * file path and a target folder, and page 4 is a finish page. Each "next" button starts disabled
 * and is turned on by a TextChanged handler once its page's field holds text. Other actions open
 * sibling forms through MyProject.Forms, open fixed web addresses, or launch an updater and exit.
 * Form1_Load allows only one running instance, styles the menu page, loads icons from the Bin
 * folder beside the executable, and makes sure a per-user registry key exists.
 */
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Security.Principal;
using System.Windows.Forms;
using HtmlAgilityPack;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using Yuzu_Install_Tool.My;

namespace Yuzu_Install_Tool
{
	[DesignerGenerated]
	public class Form1 : Form
	{
		/// <summary>
		/// Container for non-control components; ToolTip1 is created with it, so Dispose(bool)
		/// releases the tooltip along with it.
		/// </summary>
		private IContainer components;

		/// <summary>
		/// Each backing field below is reached only through the property of the same name.
		/// Properties whose setter wires an event move that subscription whenever the field is
		/// reassigned.
		/// </summary>
		[AccessedThroughProperty("Label1")]
		private Label _Label1;

		[AccessedThroughProperty("TabControl1")]
		private TabControl _TabControl1;

		[AccessedThroughProperty("TabPage1")]
		private TabPage _TabPage1;

		[AccessedThroughProperty("TabPage2")]
		private TabPage _TabPage2;

		[AccessedThroughProperty("Label3")]
		private Label _Label3;

		[AccessedThroughProperty("LinkLabel1")]
		private LinkLabel _LinkLabel1;

		[AccessedThroughProperty("Label2")]
		private Label _Label2;

		[AccessedThroughProperty("PictureBox1")]
		private PictureBox _PictureBox1;

		[AccessedThroughProperty("Button1")]
		private Button _Button1;

		[AccessedThroughProperty("PictureBox2")]
		private PictureBox _PictureBox2;

		[AccessedThroughProperty("PictureBox3")]
		private PictureBox _PictureBox3;

		[AccessedThroughProperty("Button3")]
		private Button _Button3;

		[AccessedThroughProperty("ToolTip1")]
		private ToolTip _ToolTip1;

		[AccessedThroughProperty("Button4")]
		private Button _Button4;

		[AccessedThroughProperty("TextBox1")]
		private TextBox _TextBox1;

		[AccessedThroughProperty("Button5")]
		private Button _Button5;

		[AccessedThroughProperty("Label7")]
		private Label _Label7;

		[AccessedThroughProperty("Label6")]
		private Label _Label6;

		[AccessedThroughProperty("Button6")]
		private Button _Button6;

		[AccessedThroughProperty("TabPage3")]
		private TabPage _TabPage3;

		[AccessedThroughProperty("Label9")]
		private Label _Label9;

		[AccessedThroughProperty("Label10")]
		private Label _Label10;

		[AccessedThroughProperty("Label8")]
		private Label _Label8;

		[AccessedThroughProperty("Button7")]
		private Button _Button7;

		[AccessedThroughProperty("Button8")]
		private Button _Button8;

		[AccessedThroughProperty("Button9")]
		private Button _Button9;

		[AccessedThroughProperty("TextBox2")]
		private TextBox _TextBox2;

		[AccessedThroughProperty("TabPage4")]
		private TabPage _TabPage4;

		[AccessedThroughProperty("Label11")]
		private Label _Label11;

		[AccessedThroughProperty("Label12")]
		private Label _Label12;

		[AccessedThroughProperty("Button10")]
		private Button _Button10;

		[AccessedThroughProperty("Label13")]
		private Label _Label13;

		[AccessedThroughProperty("Button11")]
		private Button _Button11;

		[AccessedThroughProperty("Button12")]
		private Button _Button12;

		[AccessedThroughProperty("CheckBox1")]
		private CheckBox _CheckBox1;

		[AccessedThroughProperty("Button13")]
		private Button _Button13;

		[AccessedThroughProperty("TabPage5")]
		private TabPage _TabPage5;

		[AccessedThroughProperty("Label14")]
		private Label _Label14;

		[AccessedThroughProperty("Button14")]
		private Button _Button14;

		[AccessedThroughProperty("Button15")]
		private Button _Button15;

		[AccessedThroughProperty("Button2")]
		private Button _Button2;

		[AccessedThroughProperty("PictureBox4")]
		private PictureBox _PictureBox4;

		[AccessedThroughProperty("LinkLabel3")]
		private LinkLabel _LinkLabel3;

		[AccessedThroughProperty("Label16")]
		private Label _Label16;

		[AccessedThroughProperty("Button17")]
		private Button _Button17;

		[AccessedThroughProperty("LinkLabel4")]
		private LinkLabel _LinkLabel4;

		[AccessedThroughProperty("Label17")]
		private Label _Label17;

		[AccessedThroughProperty("LinkLabel6")]
		private LinkLabel _LinkLabel6;

		[AccessedThroughProperty("Button18")]
		private Button _Button18;

		[AccessedThroughProperty("Label19")]
		private Label _Label19;

		[AccessedThroughProperty("Label4")]
		private Label _Label4;

		[AccessedThroughProperty("Label5")]
		private Label _Label5;

		[AccessedThroughProperty("Label15")]
		private Label _Label15;

		[AccessedThroughProperty("Label20")]
		private Label _Label20;

		[AccessedThroughProperty("Label18")]
		private Label _Label18;

		/// <summary>
		/// Plain pass-through property; the Synchronized setter locks on the form instance while
		/// assigning.
		/// </summary>
		internal virtual Label Label1
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label1 = value;
			}
		}

		internal virtual TabControl TabControl1
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _TabControl1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabControl1 = value;
			}
		}

		internal virtual TabPage TabPage1
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _TabPage1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage1 = value;
			}
		}

		internal virtual TabPage TabPage2
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _TabPage2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage2 = value;
			}
		}

		internal virtual Label Label3
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label3 = value;
			}
		}

		internal virtual LinkLabel LinkLabel1
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _LinkLabel1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Detaching from the old control before storing the new one keeps exactly one
				// LinkClicked subscription on whichever control is current. Assigning null leaves
				// the handler attached to nothing.
				LinkLabelLinkClickedEventHandler value2 = LinkLabel1_LinkClicked;
				LinkLabel linkLabel = _LinkLabel1;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked -= value2;
				}
				_LinkLabel1 = value;
				linkLabel = _LinkLabel1;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked += value2;
				}
			}
		}

		internal virtual Label Label2
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label2 = value;
			}
		}

		internal virtual PictureBox PictureBox1
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _PictureBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Same detach-then-attach pattern; it is the only thing that connects PictureBox1
				// clicks to PictureBox1_Click.
				EventHandler value2 = PictureBox1_Click;
				PictureBox pictureBox = _PictureBox1;
				if (pictureBox != null)
				{
					pictureBox.Click -= value2;
				}
				_PictureBox1 = value;
				pictureBox = _PictureBox1;
				if (pictureBox != null)
				{
					pictureBox.Click += value2;
				}
			}
		}

		internal virtual Button Button1
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Button1_Click reaches the button only through this setter, which
				// InitializeComponent calls when it creates the button.
				EventHandler value2 = Button1_Click;
				Button button = _Button1;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button1 = value;
				button = _Button1;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual PictureBox PictureBox2
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _PictureBox2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_PictureBox2 = value;
			}
		}

		internal virtual PictureBox PictureBox3
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _PictureBox3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_PictureBox3 = value;
			}
		}

		internal virtual Button Button3
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button3_Click;
				Button button = _Button3;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button3 = value;
				button = _Button3;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual ToolTip ToolTip1
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _ToolTip1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ToolTip1 = value;
			}
		}

		internal virtual Button Button4
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button4_Click;
				Button button = _Button4;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button4 = value;
				button = _Button4;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual TextBox TextBox1
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _TextBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Hooks TextBox1_TextChanged, which keeps Button6 enabled only while TextBox1
				// holds text.
				EventHandler value2 = TextBox1_TextChanged;
				TextBox textBox = _TextBox1;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_TextBox1 = value;
				textBox = _TextBox1;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual Button Button5
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button5_Click;
				Button button = _Button5;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button5 = value;
				button = _Button5;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Label Label7
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label7 = value;
			}
		}

		internal virtual Label Label6
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label6 = value;
			}
		}

		internal virtual Button Button6
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button6_Click;
				Button button = _Button6;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button6 = value;
				button = _Button6;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual TabPage TabPage3
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _TabPage3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage3 = value;
			}
		}

		internal virtual Label Label9
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label9 = value;
			}
		}

		internal virtual Label Label10
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label10 = value;
			}
		}

		internal virtual Label Label8
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label8 = value;
			}
		}

		internal virtual Button Button7
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button7;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button7_Click;
				Button button = _Button7;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button7 = value;
				button = _Button7;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Button Button8
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button8;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button8_Click;
				Button button = _Button8;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button8 = value;
				button = _Button8;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Button Button9
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button9;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button9_Click;
				Button button = _Button9;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button9 = value;
				button = _Button9;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual TextBox TextBox2
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _TextBox2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Hooks TextBox2_TextChanged, which gates Button7 on page 2 the same way.
				EventHandler value2 = TextBox2_TextChanged;
				TextBox textBox = _TextBox2;
				if (textBox != null)
				{
					textBox.TextChanged -= value2;
				}
				_TextBox2 = value;
				textBox = _TextBox2;
				if (textBox != null)
				{
					textBox.TextChanged += value2;
				}
			}
		}

		internal virtual TabPage TabPage4
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _TabPage4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage4 = value;
			}
		}

		internal virtual Label Label11
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label11 = value;
			}
		}

		internal virtual Label Label12
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label12 = value;
			}
		}

		internal virtual Button Button10
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button10;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button10_Click;
				Button button = _Button10;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button10 = value;
				button = _Button10;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Label Label13
		{
			get
			{
				return _Label13;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// Hooks Label13_TextChanged, so writing a folder into Label13 is what enables
				// Button11.
				EventHandler value2 = Label13_TextChanged;
				Label label = _Label13;
				if (label != null)
				{
					label.TextChanged -= value2;
				}
				_Label13 = value;
				label = _Label13;
				if (label != null)
				{
					label.TextChanged += value2;
				}
			}
		}

		internal virtual Button Button11
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button11;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button11_Click;
				Button button = _Button11;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button11 = value;
				button = _Button11;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Button Button12
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button12;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button12_Click;
				Button button = _Button12;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button12 = value;
				button = _Button12;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual CheckBox CheckBox1
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _CheckBox1;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_CheckBox1 = value;
			}
		}

		internal virtual Button Button13
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button13;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button13_Click;
				Button button = _Button13;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button13 = value;
				button = _Button13;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual TabPage TabPage5
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _TabPage5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_TabPage5 = value;
			}
		}

		internal virtual Label Label14
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label14 = value;
			}
		}

		internal virtual Button Button14
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button14;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button14_Click;
				Button button = _Button14;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button14 = value;
				button = _Button14;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Button Button15
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button15_Click;
				Button button = _Button15;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button15 = value;
				button = _Button15;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Button Button2
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button2;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button2_Click;
				Button button = _Button2;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button2 = value;
				button = _Button2;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual PictureBox PictureBox4
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _PictureBox4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_PictureBox4 = value;
			}
		}

		internal virtual LinkLabel LinkLabel3
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _LinkLabel3;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				LinkLabelLinkClickedEventHandler value2 = LinkLabel3_LinkClicked;
				LinkLabel linkLabel = _LinkLabel3;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked -= value2;
				}
				_LinkLabel3 = value;
				linkLabel = _LinkLabel3;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked += value2;
				}
			}
		}

		internal virtual Label Label16
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label16;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label16 = value;
			}
		}

		internal virtual Button Button17
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Button17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button17_Click;
				Button button = _Button17;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button17 = value;
				button = _Button17;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual LinkLabel LinkLabel4
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _LinkLabel4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				LinkLabelLinkClickedEventHandler value2 = LinkLabel4_LinkClicked;
				LinkLabel linkLabel = _LinkLabel4;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked -= value2;
				}
				_LinkLabel4 = value;
				linkLabel = _LinkLabel4;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked += value2;
				}
			}
		}

		internal virtual Label Label17
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label17;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label17 = value;
			}
		}

		internal virtual LinkLabel LinkLabel6
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _LinkLabel6;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				LinkLabelLinkClickedEventHandler value2 = LinkLabel6_LinkClicked;
				LinkLabel linkLabel = _LinkLabel6;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked -= value2;
				}
				_LinkLabel6 = value;
				linkLabel = _LinkLabel6;
				if (linkLabel != null)
				{
					linkLabel.LinkClicked += value2;
				}
			}
		}

		internal virtual Button Button18
		{
			get
			{
				return _Button18;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button18_Click;
				Button button = _Button18;
				if (button != null)
				{
					button.Click -= value2;
				}
				_Button18 = value;
				button = _Button18;
				if (button != null)
				{
					button.Click += value2;
				}
			}
		}

		internal virtual Label Label19
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label19;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label19 = value;
			}
		}

		internal virtual Label Label4
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label4;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label4 = value;
			}
		}

		internal virtual Label Label5
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label5;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label5 = value;
			}
		}

		internal virtual Label Label15
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label15;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label15 = value;
			}
		}

		internal virtual Label Label20
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label20;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label20 = value;
			}
		}

		internal virtual Label Label18
		{
			[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
			get
			{
				return _Label18;
			}
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_Label18 = value;
			}
		}

		/// <summary>
		/// Load is subscribed before InitializeComponent runs. InitializeComponent assigns every
		/// control through its property, and those setters attach the click and text handlers.
		/// </summary>
		public Form1()
		{
			base.Load += Form1_Load;
			InitializeComponent();
		}

		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void Form1_Load(object sender, EventArgs e)
		{
			// GetProcessesByName includes this process, and UBound returns the array length minus
			// one. With one instance it yields 0 and loading continues. With two instances it
			// yields 1, and EndApp ends this newer copy before any further setup runs.
			if (Information.UBound(Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName)) != 0)
			{
				ProjectData.EndApp();
			}
			// Alpha 0 makes Label1's background fully transparent.
			Label1.BackColor = Color.FromArgb(0, Color.Transparent);
			MaximizeBox = false;
			MinimizeBox = false;
			BackColor = Color.White;
			base.FormBorderStyle = FormBorderStyle.FixedDialog;
			// Both labels start hidden; Button5_Click still writes the version text into Label7.
			Label6.Visible = false;
			Label7.Visible = false;
			// Restyles only direct children of TabPage1, through late binding. Picture boxes get
			// Zoom sizing. Buttons get a light-gray border, dark-gray text and a white pressed
			// color. Controls on the other pages keep their designer styles.
			IEnumerator enumerator = default(IEnumerator);
			try
			{
				enumerator = TabPage1.Controls.GetEnumerator();
				while (enumerator.MoveNext())
				{
					object control = RuntimeHelpers.GetObjectValue(enumerator.Current);
					if (control is PictureBox)
					{
						NewLateBinding.LateSet(control, null, "SizeMode", new object[1]
						{
							PictureBoxSizeMode.Zoom
						}, null, null);
					}
					if (control is Button)
					{
						NewLateBinding.LateSetComplex(NewLateBinding.LateGet(control, null, "FlatAppearance", new object[0], null, null, null), null, "BorderColor", new object[1]
						{
							Color.FromArgb(195, 195, 195)
						}, null, null, false, true);
						NewLateBinding.LateSet(control, null, "ForeColor", new object[1]
						{
							Color.FromArgb(86, 86, 86)
						}, null, null);
						NewLateBinding.LateSetComplex(NewLateBinding.LateGet(control, null, "FlatAppearance", new object[0], null, null, null), null, "MouseDownBackColor", new object[1]
						{
							Color.White
						}, null, null, false, true);
					}
				}
			}
			finally
			{
				// Disposes the enumerator only if its type implements IDisposable.
				if (enumerator is IDisposable)
				{
					(enumerator as IDisposable).Dispose();
				}
			}
			// Icons are read from a Bin subfolder next to the executable rather than from embedded
			// resources, so that folder has to ship with the program.
			PictureBox1.ImageLocation = Application.StartupPath + "\\Bin\\QF.png";
			PictureBox2.ImageLocation = Application.StartupPath + "\\Bin\\Install.png";
			PictureBox3.ImageLocation = Application.StartupPath + "\\Bin\\Tool.png";
			PictureBox4.ImageLocation = Application.StartupPath + "\\Bin\\Res.png";
			Label1.ForeColor = Color.FromArgb(100, 100, 100);
			Label8.ForeColor = Color.FromArgb(100, 100, 100);
			// These assignments must follow the loop. The loop sets every TabPage1 button to dark
			// gray, and these four are meant to end up SlateBlue.
			Button4.ForeColor = Color.SlateBlue;
			Button15.ForeColor = Color.SlateBlue;
			Button17.ForeColor = Color.SlateBlue;
			Button18.ForeColor = Color.SlateBlue;
			// Opens HKEY_CURRENT_USER\SOFTWARE for writing and creates the YuzuTool subkey only
			// when OpenSubKey reports it missing. Later runs find the key and skip creation.
			RegistryKey registryKey = MyProject.Computer.Registry.CurrentUser.OpenSubKey("SOFTWARE", true);
			if (registryKey.OpenSubKey("YuzuTool") == null)
			{
				registryKey.CreateSubKey("YuzuTool");
			}
		}

		/// <summary>
		/// "Previous" on page 1 returns to the menu at index 0.
		/// </summary>
		private void Button3_Click(object sender, EventArgs e)
		{
			TabControl1.SelectedIndex = 0;
		}

		/// <summary>
		/// Downloads the page whose address is in the VersionPage setting and selects, by an
		/// absolute XPath, the first anchor in a fixed div nesting. It shows one modal MsgS per
		/// matched node, with that node's inner text embedded. Any exception from the download or
		/// the parsing goes to the catch block, which shows a single "cannot connect" message
		/// instead.
		/// </summary>
		private void Button4_Click(object sender, EventArgs e)
		{
			try
			{
				HtmlWeb htmlWeb = new HtmlWeb();
				HtmlAgilityPack.HtmlDocument htmlDocument = htmlWeb.Load(MySettingsProperty.Settings.VersionPage);
				HtmlNode documentNode = htmlDocument.DocumentNode;
				HtmlNodeCollection htmlNodeCollection = documentNode.SelectNodes("/html/body/div[2]/div/div[2]/a[1]");
				IEnumerator<HtmlNode> enumerator = default(IEnumerator<HtmlNode>);
				try
				{
					enumerator = ((IEnumerable<HtmlNode>)htmlNodeCollection).GetEnumerator();
					while (enumerator.MoveNext())
					{
						HtmlNode current = enumerator.Current;
						MsgS msgS = new MsgS();
						msgS.Label1.Text = "也许是 " + current.InnerText + " 吧！";
						msgS.Text = " ";
						msgS.ShowDialog();
					}
				}
				finally
				{
					enumerator?.Dispose();
				}
			}
			catch (System.Exception ex)
			{
				// SetProjectError and ClearProjectError keep the Visual Basic Err state in step
				// with the caught exception.
				ProjectData.SetProjectError(ex);
				MsgS msgS = new MsgS();
				msgS.Label1.Text = "无法连接至服务器";
				msgS.Text = " ";
				msgS.ShowDialog();
				ProjectData.ClearProjectError();
			}
		}

		/// <summary>
		/// Starts the install path by moving to page 1.
		/// </summary>
		private void Button1_Click(object sender, EventArgs e)
		{
			TabControl1.SelectedIndex = 1;
		}

		/// <summary>
		/// Opens the VerList form modally; the wizard waits until it closes.
		/// </summary>
		private void LinkLabel1_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			MyProject.Forms.VerList.ShowDialog();
		}

		/// <summary>
		/// Accepts a .7z archive whose first 16 name characters match a fixed prefix, compared
		/// case-sensitively. The version token is the 4 characters just before ".7z". For example,
		/// in "windows-yuzu-ea-1234.7z", Right(name, 7) gives "1234.7z" and Left(..., 4) gives
		/// "1234".
		/// </summary>
		private void Button5_Click(object sender, EventArgs e)
		{
			OpenFileDialog openFileDialog = new OpenFileDialog();
			openFileDialog.Filter = "Yuzu程序包|*.7z";
			if (openFileDialog.ShowDialog() == DialogResult.OK)
			{
				if (Operators.CompareString(Strings.Left(MyProject.Computer.FileSystem.GetName(openFileDialog.FileName), 16), "windows-yuzu-ea-", false) == 0)
				{
					// A lowercase prefix triggers two renames, first to the bare token (for
					// example "1234") in the same folder, then to the capitalised name. Going
					// through the intermediate name means the final rename never targets a name
					// that differs from the current one only in letter case.
					MyProject.Computer.FileSystem.RenameFile(openFileDialog.FileName, Strings.Left(Strings.Right(MyProject.Computer.FileSystem.GetName(openFileDialog.FileName), 7), 4));
					string newName = "Windows-Yuzu-EA-" + Strings.Left(Strings.Right(MyProject.Computer.FileSystem.GetName(openFileDialog.FileName), 7), 4) + ".7z";
					// openFileDialog.FileName still holds the pre-rename path. Only its parent
					// folder and its token are used here, and neither changes with the renames.
					MyProject.Computer.FileSystem.RenameFile(MyProject.Computer.FileSystem.GetParentPath(openFileDialog.FileName) + "\\" + Strings.Left(Strings.Right(MyProject.Computer.FileSystem.GetName(openFileDialog.FileName), 7), 4), newName);
					// TextBox1 now holds the renamed path, for example
					// "...\Windows-Yuzu-EA-1234.7z". Setting it fires TextBox1_TextChanged and
					// enables Button6.
					TextBox1.Text = MyProject.Computer.FileSystem.GetParentPath(openFileDialog.FileName) + "\\" + newName;
					Label7.Text = Strings.Left(Strings.Right(MyProject.Computer.FileSystem.GetName(openFileDialog.FileName), 7), 4);
				}
				else if (Operators.CompareString(Strings.Left(MyProject.Computer.FileSystem.GetName(openFileDialog.FileName), 16), "Windows-Yuzu-EA-", false) == 0)
				{
					// An already-capitalised name is used as is, with no rename.
					TextBox1.Text = openFileDialog.FileName;
					Label7.Text = Strings.Left(Strings.Right(MyProject.Computer.FileSystem.GetName(openFileDialog.FileName), 7), 4);
				}
				else
				{
					// Any other name leaves TextBox1 unchanged and shows an error dialog, so
					// Button6 keeps its previous state.
					MsgS msgS = new MsgS();
					msgS.Label1.Text = "选择的文件有误";
					msgS.Text = " ";
					msgS.ShowDialog();
				}
			}
		}

		/// <summary>
		/// TextBox1 is read-only, so Button5_Click is the only path that fills it and enables
		/// "next".
		/// </summary>
		private void TextBox1_TextChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(TextBox1.Text, "", false) != 0)
			{
				Button6.Enabled = true;
			}
			else
			{
				Button6.Enabled = false;
			}
		}

		/// <summary>
		/// Moves from the archive page to the firmware page at index 2.
		/// </summary>
		private void Button6_Click(object sender, EventArgs e)
		{
			TabControl1.SelectedIndex = 2;
		}

		/// <summary>
		/// "Previous" on the firmware page returns to page 1. The path already in TextBox1 is kept.
		/// </summary>
		private void Button8_Click(object sender, EventArgs e)
		{
			TabControl1.SelectedIndex = 1;
		}

		/// <summary>
		/// The filter only lists files whose names begin with "registered". The chosen path is
		/// stored without any name check, unlike the archive picker.
		/// </summary>
		private void Button9_Click(object sender, EventArgs e)
		{
			OpenFileDialog openFileDialog = new OpenFileDialog();
			openFileDialog.Filter = "Yuzu固件包|registered*";
			if (openFileDialog.ShowDialog() == DialogResult.OK)
			{
				TextBox2.Text = openFileDialog.FileName;
			}
		}

		/// <summary>
		/// Same gate as TextBox1_TextChanged, applied to Button7.
		/// </summary>
		private void TextBox2_TextChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(TextBox2.Text, "", false) != 0)
			{
				Button7.Enabled = true;
			}
			else
			{
				Button7.Enabled = false;
			}
		}

		/// <summary>
		/// Moves from the firmware page to the folder page at index 3.
		/// </summary>
		private void Button7_Click(object sender, EventArgs e)
		{
			TabControl1.SelectedIndex = 3;
		}

		/// <summary>
		/// Lets the user pick an existing folder; the new-folder button is hidden. Cancelling
		/// leaves Label13 unchanged.
		/// </summary>
		private void Button10_Click(object sender, EventArgs e)
		{
			FolderBrowserDialog folderBrowserDialog = new FolderBrowserDialog();
			folderBrowserDialog.ShowNewFolderButton = false;
			if (folderBrowserDialog.ShowDialog() == DialogResult.OK)
			{
				// Strips one trailing backslash so the stored path never ends in a separator.
				// "D:\" becomes "D:", while "D:\Games" is stored unchanged. Len is at least 1 in
				// this branch, so the checked subtraction cannot go negative.
				if (Operators.CompareString(Strings.Right(folderBrowserDialog.SelectedPath, 1), "\\", false) == 0)
				{
					Label13.Text = Strings.Left(folderBrowserDialog.SelectedPath, checked(Strings.Len(folderBrowserDialog.SelectedPath) - 1));
				}
				else
				{
					Label13.Text = folderBrowserDialog.SelectedPath;
				}
			}
		}

		/// <summary>
		/// "Previous" on the folder page returns to the firmware page at index 2.
		/// </summary>
		private void Button12_Click(object sender, EventArgs e)
		{
			TabControl1.SelectedIndex = 2;
		}

		/// <summary>
		/// Label13 starts with empty text, so Button11 stays disabled until Button10_Click stores a
		/// folder.
		/// </summary>
		private void Label13_TextChanged(object sender, EventArgs e)
		{
			if (Operators.CompareString(Label13.Text, "", false) != 0)
			{
				Button11.Enabled = true;
			}
			else
			{
				Button11.Enabled = false;
			}
		}

		/// <summary>
		/// Opens the QuesInst form modally. The archive path, firmware path, target folder and
		/// shortcut checkbox stay in this form's controls while it is open.
		/// </summary>
		private void Button11_Click(object sender, EventArgs e)
		{
			MyProject.Forms.QuesInst.ShowDialog();
		}

		/// <summary>
		/// "Back to main" on the finish page returns to the menu at index 0.
		/// </summary>
		private void Button14_Click(object sender, EventArgs e)
		{
			TabControl1.SelectedIndex = 0;
		}

		/// <summary>
		/// Shows ReleaseManage without blocking and hides this form rather than closing it, so the
		/// form instance and the process stay alive.
		/// </summary>
		private void Button13_Click(object sender, EventArgs e)
		{
			MyProject.Forms.ReleaseManage.Show();
			Hide();
		}

		/// <summary>
		/// Same show-then-hide handoff as Button13_Click, to the AboutMe form.
		/// </summary>
		private void Button15_Click(object sender, EventArgs e)
		{
			MyProject.Forms.AboutMe.Show();
			Hide();
		}

		/// <summary>
		/// Same show-then-hide handoff, to the ResDown form.
		/// </summary>
		private void Button2_Click(object sender, EventArgs e)
		{
			MyProject.Forms.ResDown.Show();
			Hide();
		}

		/// <summary>
		/// Passes a fixed web address to Process.Start. On .NET Framework this goes through the
		/// shell and opens in the default handler.
		/// </summary>
		private void LinkLabel3_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			Process.Start("https://aka.ms/vs/16/release/vc_redist.x64.exe");
		}

		/// <summary>
		/// Opens the same address as LinkLabel3_LinkClicked, from the link on page 1.
		/// </summary>
		private void LinkLabel4_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			Process.Start("https://aka.ms/vs/16/release/vc_redist.x64.exe");
		}

		/// <summary>
		/// Opens a fixed download address from the firmware page through the shell.
		/// </summary>
		private void LinkLabel6_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			Process.Start("https://fw-mirror.example/registered-13.2.1.zip");
		}

		/// <summary>
		/// Starts ToolUpdate.exe from the executable's folder, then ends this process so the
		/// updater runs alone. If the file cannot be started, Process.Start throws and EndApp is
		/// not reached.
		/// </summary>
		[MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.NoOptimization)]
		private void Button17_Click(object sender, EventArgs e)
		{
			Process.Start(Application.StartupPath + "\\ToolUpdate.exe");
			ProjectData.EndApp();
		}

		/// <summary>
		/// Opens the Donation form modally.
		/// </summary>
		private void Button18_Click(object sender, EventArgs e)
		{
			MyProject.Forms.Donation.ShowDialog();
		}

		/// <summary>
		/// Wired through the PictureBox1 setter but empty, so clicking that picture does nothing.
		/// </summary>
		private void PictureBox1_Click(object sender, EventArgs e)
		{
		}

		/// <summary>
		/// Disposes the components container only on an explicit dispose. The finally block makes
		/// sure base disposal runs even if that throws.
		/// </summary>
		[DebuggerNonUserCode]
		protected override void Dispose(bool disposing)
		{
			try
			{
				if (disposing && components != null)
				{
					components.Dispose();
				}
			}
			finally
			{
				base.Dispose(disposing);
			}
		}

		/// <summary>
		/// Builds every control and assigns each through its property, so event handlers are
		/// attached as controls are created. Label1 belongs to TabPage2, not the menu page.
		/// TabControl1 sits at Y = -23 and its pages start at Y = 22, which pushes the tab headers
		/// out of view. Button6, Button7 and Button11 start disabled, CheckBox1 starts checked, and
		/// Label13 starts empty. ToolTip1 uses 1 ms delays.
		/// </summary>
		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			components = new Container();
			Label1 = new Label();
			TabControl1 = new TabControl();
			TabPage1 = new TabPage();
			Label5 = new Label();
			PictureBox1 = new PictureBox();
			Label4 = new Label();
			Button18 = new Button();
			Button17 = new Button();
			Button2 = new Button();
			PictureBox4 = new PictureBox();
			Button15 = new Button();
			Button13 = new Button();
			Button4 = new Button();
			PictureBox3 = new PictureBox();
			PictureBox2 = new PictureBox();
			Button1 = new Button();
			TabPage2 = new TabPage();
			Label15 = new Label();
			Label19 = new Label();
			LinkLabel4 = new LinkLabel();
			Label17 = new Label();
			Button6 = new Button();
			Label7 = new Label();
			Label6 = new Label();
			Button5 = new Button();
			TextBox1 = new TextBox();
			Button3 = new Button();
			Label3 = new Label();
			Label2 = new Label();
			LinkLabel1 = new LinkLabel();
			TabPage3 = new TabPage();
			Label20 = new Label();
			LinkLabel6 = new LinkLabel();
			Button9 = new Button();
			TextBox2 = new TextBox();
			Button7 = new Button();
			Button8 = new Button();
			Label9 = new Label();
			Label10 = new Label();
			Label8 = new Label();
			TabPage4 = new TabPage();
			CheckBox1 = new CheckBox();
			Button11 = new Button();
			Button12 = new Button();
			Label13 = new Label();
			Button10 = new Button();
			Label12 = new Label();
			Label11 = new Label();
			TabPage5 = new TabPage();
			Label18 = new Label();
			LinkLabel3 = new LinkLabel();
			Label16 = new Label();
			Button14 = new Button();
			Label14 = new Label();
			ToolTip1 = new ToolTip(components);
			TabControl1.SuspendLayout();
			TabPage1.SuspendLayout();
			((ISupportInitialize)PictureBox1).BeginInit();
			((ISupportInitialize)PictureBox4).BeginInit();
			((ISupportInitialize)PictureBox3).BeginInit();
			((ISupportInitialize)PictureBox2).BeginInit();
			TabPage2.SuspendLayout();
			TabPage3.SuspendLayout();
			TabPage4.SuspendLayout();
			TabPage5.SuspendLayout();
			SuspendLayout();
			Label1.AutoSize = true;
			Label1.Font = new Font("微软雅黑", 18f, FontStyle.Regular, GraphicsUnit.Point, 0);
			Label1.Location = new Point(23, 24);
			Label1.Name = "Label1";
			Label1.Size = new Size(335, 31);
			Label1.TabIndex = 0;
			Label1.Text = "Steps 1 - 下载Yuzu EA程序包";
			TabControl1.Controls.Add(TabPage1);
			TabControl1.Controls.Add(TabPage2);
			TabControl1.Controls.Add(TabPage3);
			TabControl1.Controls.Add(TabPage4);
			TabControl1.Controls.Add(TabPage5);
			TabControl1.Location = new Point(12, -23);
			TabControl1.Name = "TabControl1";
			TabControl1.SelectedIndex = 0;
			TabControl1.Size = new Size(541, 436);
			TabControl1.TabIndex = 1;
			TabPage1.Controls.Add(Label5);
			TabPage1.Controls.Add(PictureBox1);
			TabPage1.Controls.Add(Label4);
			TabPage1.Controls.Add(Button18);
			TabPage1.Controls.Add(Button17);
			TabPage1.Controls.Add(Button2);
			TabPage1.Controls.Add(PictureBox4);
			TabPage1.Controls.Add(Button15);
			TabPage1.Controls.Add(Button13);
			TabPage1.Controls.Add(Button4);
			TabPage1.Controls.Add(PictureBox3);
			TabPage1.Controls.Add(PictureBox2);
			TabPage1.Controls.Add(Button1);
			TabPage1.Location = new Point(4, 22);
			TabPage1.Name = "TabPage1";
			TabPage1.Padding = new Padding(3);
			TabPage1.Size = new Size(533, 410);
			TabPage1.TabIndex = 0;
			TabPage1.Text = "TabPage1";
			TabPage1.UseVisualStyleBackColor = true;
			Label5.AutoSize = true;
			Label5.Font = new Font("微软雅黑", 9f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label5.Location = new Point(61, 366);
			Label5.Name = "Label5";
			Label5.Size = new Size(197, 17);
			Label5.TabIndex = 18;
			Label5.Text = "配备的：Keys 、Firmware : 13.2.1";
			PictureBox1.Cursor = Cursors.Default;
			PictureBox1.Location = new Point(380, 24);
			PictureBox1.Name = "PictureBox1";
			PictureBox1.Size = new Size(90, 90);
			PictureBox1.TabIndex = 1;
			PictureBox1.TabStop = false;
			Label4.AutoSize = true;
			Label4.Font = new Font("Consolas", 24f, FontStyle.Regular, GraphicsUnit.Point, 0);
			Label4.ForeColor = SystemColors.ControlDarkDark;
			Label4.Location = new Point(57, 58);
			Label4.Name = "Label4";
			Label4.Size = new Size(179, 37);
			Label4.TabIndex = 17;
			Label4.Text = "Yuzu Tool";
			Button18.FlatAppearance.BorderSize = 0;
			Button18.FlatAppearance.MouseDownBackColor = Color.White;
			Button18.FlatStyle = FlatStyle.Flat;
			Button18.Font = new Font("微软雅黑", 9f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button18.ForeColor = Color.SlateBlue;
			Button18.Location = new Point(362, 158);
			Button18.Name = "Button18";
			Button18.Size = new Size(129, 26);
			Button18.TabIndex = 15;
			Button18.Text = "捐赠(支持作者)";
			Button18.UseVisualStyleBackColor = true;
			Button17.FlatAppearance.BorderSize = 0;
			Button17.FlatAppearance.MouseDownBackColor = Color.White;
			Button17.FlatStyle = FlatStyle.Flat;
			Button17.Font = new Font("微软雅黑", 9f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button17.ForeColor = Color.SlateBlue;
			Button17.Location = new Point(362, 274);
			Button17.Name = "Button17";
			Button17.Size = new Size(129, 26);
			Button17.TabIndex = 14;
			Button17.Text = "Tool在线升级";
			Button17.UseVisualStyleBackColor = true;
			Button2.FlatAppearance.BorderSize = 0;
			Button2.FlatStyle = FlatStyle.Flat;
			Button2.Font = new Font("微软雅黑 Light", 12f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button2.Location = new Point(109, 259);
			Button2.Name = "Button2";
			Button2.Size = new Size(234, 52);
			Button2.TabIndex = 12;
			Button2.Text = "资源下载";
			Button2.TextAlign = ContentAlignment.MiddleLeft;
			Button2.UseVisualStyleBackColor = true;
			PictureBox4.Location = new Point(59, 270);
			PictureBox4.Name = "PictureBox4";
			PictureBox4.Size = new Size(30, 30);
			PictureBox4.TabIndex = 11;
			PictureBox4.TabStop = false;
			Button15.FlatAppearance.BorderSize = 0;
			Button15.FlatAppearance.MouseDownBackColor = Color.White;
			Button15.FlatStyle = FlatStyle.Flat;
			Button15.Font = new Font("微软雅黑", 9f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button15.ForeColor = Color.SlateBlue;
			Button15.Location = new Point(362, 362);
			Button15.Name = "Button15";
			Button15.Size = new Size(129, 26);
			Button15.TabIndex = 10;
			Button15.Text = "About";
			Button15.UseVisualStyleBackColor = true;
			Button13.FlatAppearance.BorderSize = 0;
			Button13.FlatStyle = FlatStyle.Flat;
			Button13.Font = new Font("微软雅黑 Light", 12f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button13.Location = new Point(109, 201);
			Button13.Name = "Button13";
			Button13.Size = new Size(234, 52);
			Button13.TabIndex = 8;
			Button13.Text = "管理已安装的版本";
			Button13.TextAlign = ContentAlignment.MiddleLeft;
			Button13.UseVisualStyleBackColor = true;
			Button4.FlatAppearance.BorderSize = 0;
			Button4.FlatAppearance.MouseDownBackColor = Color.White;
			Button4.FlatStyle = FlatStyle.Flat;
			Button4.Font = new Font("微软雅黑", 9f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button4.ForeColor = Color.SlateBlue;
			Button4.Location = new Point(362, 216);
			Button4.Name = "Button4";
			Button4.Size = new Size(129, 26);
			Button4.TabIndex = 7;
			Button4.Text = "Yuzu最新版本是";
			Button4.UseVisualStyleBackColor = true;
			PictureBox3.Location = new Point(59, 212);
			PictureBox3.Name = "PictureBox3";
			PictureBox3.Size = new Size(30, 30);
			PictureBox3.TabIndex = 6;
			PictureBox3.TabStop = false;
			PictureBox2.Location = new Point(58, 156);
			PictureBox2.Name = "PictureBox2";
			PictureBox2.Size = new Size(30, 30);
			PictureBox2.TabIndex = 4;
			PictureBox2.TabStop = false;
			Button1.FlatAppearance.BorderSize = 0;
			Button1.FlatStyle = FlatStyle.Flat;
			Button1.Font = new Font("微软雅黑 Light", 12f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button1.Location = new Point(109, 143);
			Button1.Name = "Button1";
			Button1.Size = new Size(234, 52);
			Button1.TabIndex = 2;
			Button1.Text = "安装 Yuzu EA";
			Button1.TextAlign = ContentAlignment.MiddleLeft;
			Button1.UseVisualStyleBackColor = true;
			TabPage2.Controls.Add(Label15);
			TabPage2.Controls.Add(Label19);
			TabPage2.Controls.Add(LinkLabel4);
			TabPage2.Controls.Add(Label17);
			TabPage2.Controls.Add(Button6);
			TabPage2.Controls.Add(Label7);
			TabPage2.Controls.Add(Label6);
			TabPage2.Controls.Add(Button5);
			TabPage2.Controls.Add(TextBox1);
			TabPage2.Controls.Add(Button3);
			TabPage2.Controls.Add(Label3);
			TabPage2.Controls.Add(Label1);
			TabPage2.Controls.Add(Label2);
			TabPage2.Controls.Add(LinkLabel1);
			TabPage2.Location = new Point(4, 22);
			TabPage2.Name = "TabPage2";
			TabPage2.Padding = new Padding(3);
			TabPage2.Size = new Size(533, 410);
			TabPage2.TabIndex = 1;
			TabPage2.Text = "TabPage2";
			TabPage2.UseVisualStyleBackColor = true;
			Label15.AutoSize = true;
			Label15.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label15.ForeColor = Color.Red;
			Label15.Location = new Point(236, 70);
			Label15.Name = "Label15";
			Label15.Size = new Size(155, 20);
			Label15.TabIndex = 14;
			Label15.Text = "下载后请勿解压(※重要)";
			Label19.AutoSize = true;
			Label19.Font = new Font("微软雅黑", 9f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label19.Location = new Point(442, 256);
			Label19.Name = "Label19";
			Label19.Size = new Size(50, 17);
			Label19.TabIndex = 13;
			Label19.Text = "(※重要)";
			LinkLabel4.AutoSize = true;
			LinkLabel4.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			LinkLabel4.LinkColor = Color.Red;
			LinkLabel4.Location = new Point(296, 253);
			LinkLabel4.Name = "LinkLabel4";
			LinkLabel4.Size = new Size(140, 20);
			LinkLabel4.TabIndex = 11;
			LinkLabel4.TabStop = true;
			LinkLabel4.Text = "VC++2019(点击下载)";
			ToolTip1.SetToolTip(LinkLabel4, "https://aka.ms/vs/16/release/vc_redist.x64.exe");
			Label17.AutoSize = true;
			Label17.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label17.ForeColor = Color.Red;
			Label17.Location = new Point(45, 253);
			Label17.Name = "Label17";
			Label17.Size = new Size(250, 20);
			Label17.TabIndex = 10;
			Label17.Text = "若是第一次安装Yuzu，那么请务必安装";
			Button6.Enabled = false;
			Button6.FlatAppearance.BorderColor = Color.FromArgb(195, 195, 195);
			Button6.FlatAppearance.BorderSize = 0;
			Button6.FlatAppearance.MouseDownBackColor = Color.White;
			Button6.FlatStyle = FlatStyle.Flat;
			Button6.Font = new Font("微软雅黑", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button6.ForeColor = Color.FromArgb(86, 86, 86);
			Button6.Location = new Point(433, 359);
			Button6.Name = "Button6";
			Button6.Size = new Size(94, 35);
			Button6.TabIndex = 9;
			Button6.Text = "下一步";
			Button6.UseVisualStyleBackColor = true;
			Label7.AutoSize = true;
			Label7.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label7.Location = new Point(100, 149);
			Label7.Name = "Label7";
			Label7.Size = new Size(41, 20);
			Label7.TabIndex = 8;
			Label7.Text = "0000";
			Label6.AutoSize = true;
			Label6.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label6.Location = new Point(26, 149);
			Label6.Name = "Label6";
			Label6.Size = new Size(79, 20);
			Label6.TabIndex = 7;
			Label6.Text = "文件版本：";
			Button5.FlatAppearance.BorderColor = Color.FromArgb(195, 195, 195);
			Button5.FlatAppearance.BorderSize = 0;
			Button5.FlatAppearance.MouseDownBackColor = Color.White;
			Button5.FlatStyle = FlatStyle.Flat;
			Button5.Font = new Font("微软雅黑", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button5.ForeColor = Color.SlateBlue;
			Button5.Location = new Point(433, 117);
			Button5.Name = "Button5";
			Button5.Size = new Size(82, 33);
			Button5.TabIndex = 6;
			Button5.Text = "浏览";
			Button5.UseVisualStyleBackColor = true;
			TextBox1.BackColor = Color.White;
			TextBox1.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			TextBox1.Location = new Point(29, 120);
			TextBox1.Name = "TextBox1";
			TextBox1.ReadOnly = true;
			TextBox1.Size = new Size(384, 26);
			TextBox1.TabIndex = 5;
			Button3.FlatAppearance.BorderColor = Color.FromArgb(195, 195, 195);
			Button3.FlatAppearance.BorderSize = 0;
			Button3.FlatAppearance.MouseDownBackColor = Color.White;
			Button3.FlatStyle = FlatStyle.Flat;
			Button3.Font = new Font("微软雅黑", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button3.ForeColor = Color.FromArgb(86, 86, 86);
			Button3.Location = new Point(6, 359);
			Button3.Name = "Button3";
			Button3.Size = new Size(94, 35);
			Button3.TabIndex = 4;
			Button3.Text = "上一步";
			Button3.UseVisualStyleBackColor = true;
			Label3.AutoSize = true;
			Label3.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label3.Location = new Point(151, 70);
			Label3.Name = "Label3";
			Label3.Size = new Size(79, 20);
			Label3.TabIndex = 3;
			Label3.Text = "下载程序包";
			Label2.AutoSize = true;
			Label2.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label2.Location = new Point(26, 70);
			Label2.Name = "Label2";
			Label2.Size = new Size(59, 20);
			Label2.TabIndex = 1;
			Label2.Text = "点此-->";
			LinkLabel1.AutoSize = true;
			LinkLabel1.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			LinkLabel1.Location = new Point(81, 70);
			LinkLabel1.Name = "LinkLabel1";
			LinkLabel1.Size = new Size(73, 20);
			LinkLabel1.TabIndex = 2;
			LinkLabel1.TabStop = true;
			LinkLabel1.Text = "pinEApple";
			ToolTip1.SetToolTip(LinkLabel1, "https://pineappleea.github.io/");
			TabPage3.Controls.Add(Label20);
			TabPage3.Controls.Add(LinkLabel6);
			TabPage3.Controls.Add(Button9);
			TabPage3.Controls.Add(TextBox2);
			TabPage3.Controls.Add(Button7);
			TabPage3.Controls.Add(Button8);
			TabPage3.Controls.Add(Label9);
			TabPage3.Controls.Add(Label10);
			TabPage3.Controls.Add(Label8);
			TabPage3.Location = new Point(4, 22);
			TabPage3.Name = "TabPage3";
			TabPage3.Padding = new Padding(3);
			TabPage3.Size = new Size(533, 410);
			TabPage3.TabIndex = 2;
			TabPage3.Text = "TabPage3";
			TabPage3.UseVisualStyleBackColor = true;
			Label20.AutoSize = true;
			Label20.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label20.ForeColor = Color.Red;
			Label20.Location = new Point(245, 70);
			Label20.Name = "Label20";
			Label20.Size = new Size(155, 20);
			Label20.TabIndex = 16;
			Label20.Text = "下载后请勿解压(※重要)";
			LinkLabel6.AutoSize = true;
			LinkLabel6.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			LinkLabel6.Location = new Point(86, 70);
			LinkLabel6.Name = "LinkLabel6";
			LinkLabel6.Size = new Size(70, 20);
			LinkLabel6.TabIndex = 15;
			LinkLabel6.TabStop = true;
			LinkLabel6.Text = "FwMirror";
			ToolTip1.SetToolTip(LinkLabel6, "https://files.example/sm/3Tx4Sc2wHUYgp06m.zip");
			Button9.FlatAppearance.BorderColor = Color.FromArgb(195, 195, 195);
			Button9.FlatAppearance.BorderSize = 0;
			Button9.FlatAppearance.MouseDownBackColor = Color.White;
			Button9.FlatStyle = FlatStyle.Flat;
			Button9.Font = new Font("微软雅黑", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button9.ForeColor = Color.SlateBlue;
			Button9.Location = new Point(433, 117);
			Button9.Name = "Button9";
			Button9.Size = new Size(82, 33);
			Button9.TabIndex = 13;
			Button9.Text = "浏览";
			Button9.UseVisualStyleBackColor = true;
			TextBox2.BackColor = Color.White;
			TextBox2.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			TextBox2.Location = new Point(29, 120);
			TextBox2.Name = "TextBox2";
			TextBox2.ReadOnly = true;
			TextBox2.Size = new Size(384, 26);
			TextBox2.TabIndex = 12;
			Button7.Enabled = false;
			Button7.FlatAppearance.BorderColor = Color.FromArgb(195, 195, 195);
			Button7.FlatAppearance.BorderSize = 0;
			Button7.FlatAppearance.MouseDownBackColor = Color.White;
			Button7.FlatStyle = FlatStyle.Flat;
			Button7.Font = new Font("微软雅黑", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button7.ForeColor = Color.FromArgb(86, 86, 86);
			Button7.Location = new Point(433, 359);
			Button7.Name = "Button7";
			Button7.Size = new Size(94, 35);
			Button7.TabIndex = 11;
			Button7.Text = "下一步";
			Button7.UseVisualStyleBackColor = true;
			Button8.FlatAppearance.BorderColor = Color.FromArgb(195, 195, 195);
			Button8.FlatAppearance.BorderSize = 0;
			Button8.FlatAppearance.MouseDownBackColor = Color.White;
			Button8.FlatStyle = FlatStyle.Flat;
			Button8.Font = new Font("微软雅黑", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button8.ForeColor = Color.FromArgb(86, 86, 86);
			Button8.Location = new Point(6, 359);
			Button8.Name = "Button8";
			Button8.Size = new Size(94, 35);
			Button8.TabIndex = 10;
			Button8.Text = "上一步";
			Button8.UseVisualStyleBackColor = true;
			Label9.AutoSize = true;
			Label9.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label9.Location = new Point(160, 70);
			Label9.Name = "Label9";
			Label9.Size = new Size(79, 20);
			Label9.TabIndex = 6;
			Label9.Text = "下载固件包";
			Label10.AutoSize = true;
			Label10.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label10.Location = new Point(26, 70);
			Label10.Name = "Label10";
			Label10.Size = new Size(59, 20);
			Label10.TabIndex = 4;
			Label10.Text = "点此-->";
			Label8.AutoSize = true;
			Label8.Font = new Font("微软雅黑", 18f, FontStyle.Regular, GraphicsUnit.Point, 0);
			Label8.Location = new Point(23, 24);
			Label8.Name = "Label8";
			Label8.Size = new Size(449, 31);
			Label8.TabIndex = 1;
			Label8.Text = "Steps 2 - 下载Registered-xx.x.7z固件包";
			TabPage4.Controls.Add(CheckBox1);
			TabPage4.Controls.Add(Button11);
			TabPage4.Controls.Add(Button12);
			TabPage4.Controls.Add(Label13);
			TabPage4.Controls.Add(Button10);
			TabPage4.Controls.Add(Label12);
			TabPage4.Controls.Add(Label11);
			TabPage4.Location = new Point(4, 22);
			TabPage4.Name = "TabPage4";
			TabPage4.Padding = new Padding(3);
			TabPage4.Size = new Size(533, 410);
			TabPage4.TabIndex = 3;
			TabPage4.Text = "TabPage4";
			TabPage4.UseVisualStyleBackColor = true;
			CheckBox1.AutoSize = true;
			CheckBox1.Checked = true;
			CheckBox1.CheckState = CheckState.Checked;
			CheckBox1.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			CheckBox1.Location = new Point(48, 196);
			CheckBox1.Name = "CheckBox1";
			CheckBox1.Size = new Size(176, 24);
			CheckBox1.TabIndex = 14;
			CheckBox1.Text = "创建桌面快捷方式(推荐)";
			CheckBox1.UseVisualStyleBackColor = true;
			Button11.Enabled = false;
			Button11.FlatAppearance.BorderColor = Color.FromArgb(195, 195, 195);
			Button11.FlatAppearance.BorderSize = 0;
			Button11.FlatAppearance.MouseDownBackColor = Color.White;
			Button11.FlatStyle = FlatStyle.Flat;
			Button11.Font = new Font("微软雅黑", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button11.ForeColor = Color.FromArgb(86, 86, 86);
			Button11.Location = new Point(433, 359);
			Button11.Name = "Button11";
			Button11.Size = new Size(94, 35);
			Button11.TabIndex = 13;
			Button11.Text = "现在安装";
			Button11.UseVisualStyleBackColor = true;
			Button12.FlatAppearance.BorderColor = Color.FromArgb(195, 195, 195);
			Button12.FlatAppearance.BorderSize = 0;
			Button12.FlatAppearance.MouseDownBackColor = Color.White;
			Button12.FlatStyle = FlatStyle.Flat;
			Button12.Font = new Font("微软雅黑", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button12.ForeColor = Color.FromArgb(86, 86, 86);
			Button12.Location = new Point(6, 359);
			Button12.Name = "Button12";
			Button12.Size = new Size(94, 35);
			Button12.TabIndex = 12;
			Button12.Text = "上一步";
			Button12.UseVisualStyleBackColor = true;
			Label13.AutoSize = true;
			Label13.Font = new Font("微软雅黑", 9f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label13.Location = new Point(170, 147);
			Label13.Name = "Label13";
			Label13.Size = new Size(0, 17);
			Label13.TabIndex = 7;
			Button10.FlatAppearance.BorderSize = 0;
			Button10.FlatStyle = FlatStyle.Flat;
			Button10.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Button10.Location = new Point(30, 136);
			Button10.Name = "Button10";
			Button10.Size = new Size(114, 37);
			Button10.TabIndex = 6;
			Button10.Text = "浏览文件夹";
			Button10.UseVisualStyleBackColor = true;
			Label12.AutoSize = true;
			Label12.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label12.Location = new Point(26, 73);
			Label12.Name = "Label12";
			Label12.Size = new Size(174, 20);
			Label12.TabIndex = 5;
			Label12.Text = "请选择Yuzu EA的安装目录";
			Label11.AutoSize = true;
			Label11.Font = new Font("微软雅黑 Light", 18f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label11.Location = new Point(23, 24);
			Label11.Name = "Label11";
			Label11.Size = new Size(182, 31);
			Label11.TabIndex = 0;
			Label11.Text = "即将大功告成！";
			TabPage5.Controls.Add(Label18);
			TabPage5.Controls.Add(LinkLabel3);
			TabPage5.Controls.Add(Label16);
			TabPage5.Controls.Add(Button14);
			TabPage5.Controls.Add(Label14);
			TabPage5.Location = new Point(4, 22);
			TabPage5.Name = "TabPage5";
			TabPage5.Padding = new Padding(3);
			TabPage5.Size = new Size(533, 410);
			TabPage5.TabIndex = 4;
			TabPage5.Text = "TabPage5";
			TabPage5.UseVisualStyleBackColor = true;
			Label18.AutoSize = true;
			Label18.Font = new Font("微软雅黑", 14.25f, FontStyle.Bold, GraphicsUnit.Point, 134);
			Label18.ForeColor = Color.Red;
			Label18.Location = new Point(73, 109);
			Label18.Name = "Label18";
			Label18.Size = new Size(412, 26);
			Label18.TabIndex = 5;
			Label18.Text = "密钥、固件 均已自动装好，无需多余操作(重要)";
			LinkLabel3.AutoSize = true;
			LinkLabel3.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			LinkLabel3.Location = new Point(347, 173);
			LinkLabel3.Name = "LinkLabel3";
			LinkLabel3.Size = new Size(118, 20);
			LinkLabel3.TabIndex = 4;
			LinkLabel3.TabStop = true;
			LinkLabel3.Text = "VC++2019运行库";
			ToolTip1.SetToolTip(LinkLabel3, "https://aka.ms/vs/16/release/vc_redist.x64.exe");
			Label16.AutoSize = true;
			Label16.Font = new Font("微软雅黑 Light", 10.5f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label16.Location = new Point(77, 173);
			Label16.Name = "Label16";
			Label16.Size = new Size(264, 20);
			Label16.TabIndex = 3;
			Label16.Text = "若模拟器无法启动，请安装Yuzu官网提供";
			Button14.FlatAppearance.BorderSize = 0;
			Button14.FlatAppearance.MouseDownBackColor = Color.White;
			Button14.FlatStyle = FlatStyle.Flat;
			Button14.ForeColor = Color.DimGray;
			Button14.Location = new Point(226, 326);
			Button14.Name = "Button14";
			Button14.Size = new Size(105, 37);
			Button14.TabIndex = 2;
			Button14.Text = "回到主界面";
			Button14.UseVisualStyleBackColor = true;
			Label14.AutoSize = true;
			Label14.Font = new Font("微软雅黑 Light", 21.75f, FontStyle.Regular, GraphicsUnit.Point, 134);
			Label14.Location = new Point(195, 19);
			Label14.Name = "Label14";
			Label14.Size = new Size(162, 38);
			Label14.TabIndex = 0;
			Label14.Text = "大功告成！";
			ToolTip1.AutomaticDelay = 1;
			ToolTip1.AutoPopDelay = 0;
			ToolTip1.InitialDelay = 1;
			ToolTip1.ReshowDelay = 0;
			AutoScaleDimensions = new SizeF(6f, 12f);
			AutoScaleMode = AutoScaleMode.Font;
			ClientSize = new Size(565, 425);
			Controls.Add(TabControl1);
			Name = "Form1";
			StartPosition = FormStartPosition.CenterScreen;
			TabControl1.ResumeLayout(false);
			TabPage1.ResumeLayout(false);
			TabPage1.PerformLayout();
			((ISupportInitialize)PictureBox1).EndInit();
			((ISupportInitialize)PictureBox4).EndInit();
			((ISupportInitialize)PictureBox3).EndInit();
			((ISupportInitialize)PictureBox2).EndInit();
			TabPage2.ResumeLayout(false);
			TabPage2.PerformLayout();
			TabPage3.ResumeLayout(false);
			TabPage3.PerformLayout();
			TabPage4.ResumeLayout(false);
			TabPage4.PerformLayout();
			TabPage5.ResumeLayout(false);
			TabPage5.PerformLayout();
			ResumeLayout(false);
		}
	}
}
