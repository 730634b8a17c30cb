using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Resources;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ZallaLor.ValraVo
{
	[DesignerGenerated()]
	public partial class FormHelpBrowser : System.Windows.Forms.Form
	{
		// Form overrides dispose to clean up the component list.
		[DebuggerNonUserCode()]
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

		// Required by the Windows Form Designer
		private System.ComponentModel.IContainer components;

		// NOTE: The following procedure is required by the Windows Form Designer
		// It can be modified using the Windows Form Designer.  
		// Do not modify it using the code editor.
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			ComponentResourceManager resources = new ComponentResourceManager(typeof(FormHelpBrowser));
			WebBrowser1 = new WebBrowser();
			ToolStrip1 = new ToolStrip();
			ToolStripButtonBack = new ToolStripButton();
			ToolStripButtonForward = new ToolStripButton();
			ToolStripSeparator1 = new ToolStripSeparator();
			ToolStripButtonHome = new ToolStripButton();
			ToolStripSeparator2 = new ToolStripSeparator();
			ToolStripButtonPrint = new ToolStripButton();
			ToolStripButtonExit = new ToolStripButton();
			ToolStrip1.SuspendLayout();
			this.SuspendLayout();
			// 
			// WebBrowser1
			// 
			this.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill;
			this.WebBrowser1.Location = new System.Drawing.Point(0, 39);
			this.WebBrowser1.MinimumSize = new System.Drawing.Size(20, 20);
			this.WebBrowser1.Name = "WebBrowser1";
			this.WebBrowser1.Size = new System.Drawing.Size(600, 385);
			this.WebBrowser1.TabIndex = 0;
			// 
			// ToolStrip1
			// 
			this.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden;
			this.ToolStrip1.ImageScalingSize = new System.Drawing.Size(32, 32);
			this.ToolStrip1.Items.AddRange(new System.Windows.Forms.ToolStripItem[] { this.ToolStripButtonBack, this.ToolStripButtonForward, this.ToolStripSeparator1, this.ToolStripButtonHome, this.ToolStripSeparator2, this.ToolStripButtonPrint, this.ToolStripButtonExit });
			this.ToolStrip1.Location = new System.Drawing.Point(0, 0);
			this.ToolStrip1.Name = "ToolStrip1";
			this.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System;
			this.ToolStrip1.Size = new System.Drawing.Size(600, 39);
			this.ToolStrip1.TabIndex = 1;
			this.ToolStrip1.Text = "ToolStrip1";
			// 
			// ToolStripButtonBack
			// 
			this.ToolStripButtonBack.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.ToolStripButtonBack.Image = My.Resources.Resources.Back;
			this.ToolStripButtonBack.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.ToolStripButtonBack.Name = "ToolStripButtonBack";
			this.ToolStripButtonBack.Size = new System.Drawing.Size(36, 36);
			this.ToolStripButtonBack.Text = "Back";
			// 
			// ToolStripButtonForward
			// 
			this.ToolStripButtonForward.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.ToolStripButtonForward.Image = My.Resources.Resources.Forward32;
			this.ToolStripButtonForward.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.ToolStripButtonForward.Name = "ToolStripButtonForward";
			this.ToolStripButtonForward.Size = new System.Drawing.Size(36, 36);
			this.ToolStripButtonForward.Text = "Forward";
			// 
			// ToolStripSeparator1
			// 
			this.ToolStripSeparator1.Name = "ToolStripSeparator1";
			this.ToolStripSeparator1.Size = new System.Drawing.Size(6, 39);
			// 
			// ToolStripButtonHome
			// 
			this.ToolStripButtonHome.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.ToolStripButtonHome.Image = My.Resources.Resources.Home;
			this.ToolStripButtonHome.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.ToolStripButtonHome.Name = "ToolStripButtonHome";
			this.ToolStripButtonHome.Size = new System.Drawing.Size(36, 36);
			this.ToolStripButtonHome.Text = "Home";
			// 
			// ToolStripSeparator2
			// 
			this.ToolStripSeparator2.Name = "ToolStripSeparator2";
			this.ToolStripSeparator2.Size = new System.Drawing.Size(6, 39);
			// 
			// ToolStripButtonPrint
			// 
			this.ToolStripButtonPrint.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.ToolStripButtonPrint.Image = My.Resources.Resources.Print;
			this.ToolStripButtonPrint.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.ToolStripButtonPrint.Name = "ToolStripButtonPrint";
			this.ToolStripButtonPrint.Size = new System.Drawing.Size(36, 36);
			this.ToolStripButtonPrint.Text = "Print";
			// 
			// ToolStripButtonExit
			// 
			this.ToolStripButtonExit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image;
			this.ToolStripButtonExit.Image = My.Resources.Resources.Exit32;
			this.ToolStripButtonExit.ImageTransparentColor = System.Drawing.Color.Magenta;
			this.ToolStripButtonExit.Name = "ToolStripButtonExit";
			this.ToolStripButtonExit.Size = new System.Drawing.Size(36, 36);
			this.ToolStripButtonExit.Text = "Exit";
			// 
			// FormHelpBrowser
			// 
			this.AutoScaleDimensions = new System.Drawing.SizeF(6f, 13f);
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.ClientSize = new System.Drawing.Size(600, 424);
			this.Controls.Add(this.WebBrowser1);
			this.Controls.Add(this.ToolStrip1);
			this.Icon = ((System.Drawing.Icon)(resources.GetObject("$this.Icon")));
			this.MaximizeBox = false;
			this.MinimizeBox = false;
			this.Name = "FormHelpBrowser";
			this.StartPosition = System.Windows.Forms.FormStartPosition.Manual;
			this.Text = "Schoolhouse Test Help";
			this.ToolStrip1.ResumeLayout(false);
			this.ToolStrip1.PerformLayout();
			this.ResumeLayout(false);
			this.PerformLayout();
		}

		[System.Runtime.CompilerServices.AccessedThroughProperty("WebBrowser1")]
		private WebBrowser _WebBrowser1;

		internal virtual WebBrowser WebBrowser1
		{
			get
			{
				return _WebBrowser1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				WebBrowserNavigatedEventHandler value_Navigated = new WebBrowserNavigatedEventHandler(WebBrowser1_Navigated);
				if (_WebBrowser1 != null)
				{
					_WebBrowser1.Navigated -= value_Navigated;
				}
				_WebBrowser1 = value;
				if (_WebBrowser1 != null)
				{
					_WebBrowser1.Navigated += value_Navigated;
				}
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("ToolStrip1")]
		private ToolStrip _ToolStrip1;

		internal virtual ToolStrip ToolStrip1
		{
			get
			{
				return _ToolStrip1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ToolStrip1 = value;
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("ToolStripButtonBack")]
		private ToolStripButton _ToolStripButtonBack;

		internal virtual ToolStripButton ToolStripButtonBack
		{
			get
			{
				return _ToolStripButtonBack;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_Click = new EventHandler(ToolStripButtonBack_Click);
				if (_ToolStripButtonBack != null)
				{
					_ToolStripButtonBack.Click -= value_Click;
				}
				_ToolStripButtonBack = value;
				if (_ToolStripButtonBack != null)
				{
					_ToolStripButtonBack.Click += value_Click;
				}
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("ToolStripButtonForward")]
		private ToolStripButton _ToolStripButtonForward;

		internal virtual ToolStripButton ToolStripButtonForward
		{
			get
			{
				return _ToolStripButtonForward;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_Click = new EventHandler(ToolStripButtonForward_Click);
				if (_ToolStripButtonForward != null)
				{
					_ToolStripButtonForward.Click -= value_Click;
				}
				_ToolStripButtonForward = value;
				if (_ToolStripButtonForward != null)
				{
					_ToolStripButtonForward.Click += value_Click;
				}
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("ToolStripSeparator1")]
		private ToolStripSeparator _ToolStripSeparator1;

		internal virtual ToolStripSeparator ToolStripSeparator1
		{
			get
			{
				return _ToolStripSeparator1;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ToolStripSeparator1 = value;
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("ToolStripButtonHome")]
		private ToolStripButton _ToolStripButtonHome;

		internal virtual ToolStripButton ToolStripButtonHome
		{
			get
			{
				return _ToolStripButtonHome;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_Click = new EventHandler(ToolStripButtonHome_Click);
				if (_ToolStripButtonHome != null)
				{
					_ToolStripButtonHome.Click -= value_Click;
				}
				_ToolStripButtonHome = value;
				if (_ToolStripButtonHome != null)
				{
					_ToolStripButtonHome.Click += value_Click;
				}
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("ToolStripButtonExit")]
		private ToolStripButton _ToolStripButtonExit;

		internal virtual ToolStripButton ToolStripButtonExit
		{
			get
			{
				return _ToolStripButtonExit;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_Click = new EventHandler(ToolStripButtonExit_Click);
				if (_ToolStripButtonExit != null)
				{
					_ToolStripButtonExit.Click -= value_Click;
				}
				_ToolStripButtonExit = value;
				if (_ToolStripButtonExit != null)
				{
					_ToolStripButtonExit.Click += value_Click;
				}
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("ToolStripSeparator2")]
		private ToolStripSeparator _ToolStripSeparator2;

		internal virtual ToolStripSeparator ToolStripSeparator2
		{
			get
			{
				return _ToolStripSeparator2;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ToolStripSeparator2 = value;
			}
		}
		[System.Runtime.CompilerServices.AccessedThroughProperty("ToolStripButtonPrint")]
		private ToolStripButton _ToolStripButtonPrint;

		internal virtual ToolStripButton ToolStripButtonPrint
		{
			get
			{
				return _ToolStripButtonPrint;
			}

			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value_Click = new EventHandler(ToolStripButtonPrint_Click);
				if (_ToolStripButtonPrint != null)
				{
					_ToolStripButtonPrint.Click -= value_Click;
				}
				_ToolStripButtonPrint = value;
				if (_ToolStripButtonPrint != null)
				{
					_ToolStripButtonPrint.Click += value_Click;
				}
			}
		}
	}
}
