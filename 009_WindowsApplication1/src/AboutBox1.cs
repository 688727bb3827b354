/*
 * Builds an about dialog in code: the title and company attributes and the version of its own
 * assembly are shown in a centred label above an OK button that closes it.
 */
using System;
using System.Reflection;
using System.Windows.Forms;

namespace WindowsApplication1
{
	/// <summary>
	/// The about window: the program's title, version and company, read from the assembly.
	/// </summary>
	public class AboutBox1 : Form
	{
		public AboutBox1()
		{
			Assembly assembly = typeof(AboutBox1).Assembly;
			string title = ((AssemblyTitleAttribute)Attribute.GetCustomAttribute(assembly, typeof(AssemblyTitleAttribute))).Title;
			string company = ((AssemblyCompanyAttribute)Attribute.GetCustomAttribute(assembly, typeof(AssemblyCompanyAttribute))).Company;
			Label label = new Label();
			label.Dock = DockStyle.Fill;
			label.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
			label.Text = title + "\nVersion " + assembly.GetName().Version + "\n" + company;
			Button ok = new Button();
			ok.Text = "OK";
			ok.Dock = DockStyle.Bottom;
			ok.Click += delegate { Close(); };
			// The label is added first because docking runs in reverse order of adding, so the
			// button is docked at the bottom before the label fills what remains.
			Controls.Add(label);
			Controls.Add(ok);
			AcceptButton = ok;
			Text = "Info " + title;
			FormBorderStyle = FormBorderStyle.FixedDialog;
			MaximizeBox = false;
			MinimizeBox = false;
			StartPosition = FormStartPosition.CenterScreen;
			ClientSize = new System.Drawing.Size(300, 120);
		}
	}
}
