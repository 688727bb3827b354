using System;
using System.IO;
using System.Windows.Forms;
using Microsoft.VisualBasic.Devices;

namespace WindowsApplication1.My
{
	/// <summary>
	/// The members of VB's My namespace that the program calls, which C# does not generate, and the start.
	/// </summary>
	internal static class MyProject
	{
		internal static readonly Computer Computer = new Computer();

		/// <summary>
		/// The default form instances: one each, made anew once the old one is disposed.
		/// </summary>
		internal static class Forms
		{
			private static Form1 m_Form1;
			private static AboutBox1 m_AboutBox1;

			internal static Form1 Form1
			{
				get { return m_Form1 = Create(m_Form1); }
			}

			internal static AboutBox1 AboutBox1
			{
				get { return m_AboutBox1 = Create(m_AboutBox1); }
			}

			private static T Create<T>(T instance) where T : Form, new()
			{
				return instance == null || instance.IsDisposed ? new T() : instance;
			}
		}

		/// <summary>
		/// Puts the language files shipped beside the program into the data folder where they are missing, as
		/// an installer would, then runs the default Form1, the instance Module1 captions.
		/// </summary>
		[STAThread]
		internal static void Main()
		{
			Application.EnableVisualStyles();
			Application.SetCompatibleTextRenderingDefault(false);
			string data = Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData;
			foreach (string trl in Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.trl"))
			{
				string target = Path.Combine(data, Path.GetFileName(trl));
				if (!File.Exists(target))
				{
					File.Copy(trl, target);
				}
			}
			Application.Run(Forms.Form1);
		}
	}
}
