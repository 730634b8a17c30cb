using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ZallaLor.ValraVo
{
	public partial class FormHelpBrowser
	{
		//used to jump directly to a page when help is pressed
		private string m_topicFileName;

		public FormHelpBrowser(string topicFileName)
		{
			FormClosing += new FormClosingEventHandler(FormHelpBrowser_FormClosing);
			Load += new EventHandler(FormHelpBrowser_Load);
			InitializeComponent();
			m_topicFileName = topicFileName;
		}

		#region "Event Handlers"

		private void FormHelpBrowser_Load(object sender, System.EventArgs e)
		{
			//restore window postition and size
			this.Width = My.MyProject.Forms.FormWorkspace.AppSettings.HelpWindowLocationSize.Width;
			this.Height = My.MyProject.Forms.FormWorkspace.AppSettings.HelpWindowLocationSize.Height;
			this.Left = My.MyProject.Forms.FormWorkspace.AppSettings.HelpWindowLocationSize.Left;
			this.Top = My.MyProject.Forms.FormWorkspace.AppSettings.HelpWindowLocationSize.Top;

			if (string.IsNullOrEmpty(m_topicFileName))
			{
				GoHome();
			}
			else
			{
				GoToTopic(m_topicFileName);
			}
		}

		private void FormHelpBrowser_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
		{
			var bounds = this.WindowState == FormWindowState.Normal ? this.Bounds : this.RestoreBounds;
			My.MyProject.Forms.FormWorkspace.AppSettings.HelpWindowLocationSize.Width = bounds.Width;
			My.MyProject.Forms.FormWorkspace.AppSettings.HelpWindowLocationSize.Height = bounds.Height;
			My.MyProject.Forms.FormWorkspace.AppSettings.HelpWindowLocationSize.Left = bounds.Left;
			My.MyProject.Forms.FormWorkspace.AppSettings.HelpWindowLocationSize.Top = bounds.Top;
		}

		private void ToolStripButtonBack_Click(object sender, EventArgs e)
		{
			WebBrowser1.GoBack();
		}

		private void ToolStripButtonForward_Click(object sender, EventArgs e)
		{
			WebBrowser1.GoForward();
		}

		private void ToolStripButtonHome_Click(object sender, EventArgs e)
		{
			GoHome();
		}

		private void ToolStripButtonExit_Click(object sender, EventArgs e)
		{
			Close();
		}
		#endregion

		#region "Private Methods"
		private void GoHome()
		{
			//absolute path of help folder ex. C:\program files\schoolhouse test\webhelp
			string helpFolder = FileUtilities.AcquireWebHelpFolder();

			//path to homepage, use Uri class as it correctly adds forward slashes
			var homePagePath = new Uri(helpFolder + "\\index.html");

			try
			{
				WebBrowser1.Navigate(homePagePath);
			}
			catch (System.Runtime.InteropServices.COMException ex)
			{
				//did occur once when the application shutdown
			}
		}

		private void GoToTopic(string topicFileName)
		{
			//absolute path of help folder ex. C:\program files\schoolhouse test\webhelp
			string helpFolder = FileUtilities.AcquireWebHelpFolder();

			//path to selected topic, use Uri class as it correctly adds forward slashes
			var topicPath = new Uri(helpFolder + "\\" + topicFileName);

			try
			{
				WebBrowser1.Navigate(topicPath);
			}
			catch (System.Runtime.InteropServices.COMException ex)
			{
				//did occur once when the application shutdown
			}
		}

		private void UpdateButtonState()
		{
			if (WebBrowser1.CanGoForward)
			{
				ToolStripButtonForward.Enabled = true;
			}
			else
			{
				ToolStripButtonForward.Enabled = false;
			}

			if (WebBrowser1.CanGoBack)
			{
				ToolStripButtonBack.Enabled = true;
			}
			else
			{
				ToolStripButtonBack.Enabled = false;
			}
		}

		#endregion

		#region "Controls"

		private void WebBrowser1_Navigated(object sender, WebBrowserNavigatedEventArgs e)
		{
			UpdateButtonState();
		}

		private void ToolStripButtonPrint_Click(object sender, EventArgs e)
		{
			WebBrowser1.Print();
		}
		#endregion
	}
}
