/*
 * Drives the real program end to end: each test starts it through MyProject.Main, acts on the
 * default Form1 from a timer tick inside the message loop, and checks the controls and files left
 * behind. Fixture PDFs are built with iTextSharp, and routines that would end the program are
 * reached by reflection through Call.
 */
using System;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Runtime.ExceptionServices;
using System.Text;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Helpers;
using iTextSharp.text.pdf;
using WindowsApplication1.My;
using Xunit;

namespace WindowsApplication1.Tests
{
	public class Form1Tests : IDisposable
	{
		/// <summary>
		/// xUnit makes a new instance for each test, so every test gets its own folder, which
		/// Dispose removes with its contents.
		/// </summary>
		private readonly string dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "t009_" + Guid.NewGuid().ToString("N"))).FullName;

		public void Dispose()
		{
			Directory.Delete(dir, true);
		}

		/// <summary>
		/// Starts the program through its Main and, once the default Form1 has shown, acts on it as a user, then
		/// closes the program's windows. Any message box on the way is answered, and fails the test.
		/// </summary>
		private static void Run(Action<Form1> user)
		{
			// A failure inside the tick handler is kept here instead of being thrown into the
			// message loop, and is rethrown once Main has returned.
			Exception error = null;
			// Taken before Main so the Shown handler is on the instance Main runs, since the
			// getter returns that same object while it is undisposed.
			Form1 form = MyProject.Forms.Form1;
			bool shown = false;
			int ticks = 0;
			form.Shown += delegate { shown = true; };
			using (Dialogs boxes = new Dialogs())
			using (Timer timer = new Timer { Interval = 100 })
			{
				timer.Tick += delegate
				{
					// ticks counts only while the form has not shown, so after 50 ticks of 100 ms,
					// about five seconds, the handler goes on and Assert.True(shown) fails.
					if (!shown && ++ticks < 50)
					{
						return;
					}
					timer.Stop();
					try
					{
						Assert.True(shown);
						user(form);
					}
					catch (Exception e)
					{
						error = e;
					}
					// Ends Application.Run in Main whether the action passed or failed, so Main
					// returns.
					Application.Exit();
				};
				timer.Start();
				MyProject.Main();
				if (error != null)
				{
					ExceptionDispatchInfo.Capture(error).Throw();
				}
				Assert.Empty(boxes.Messages);
			}
		}

		private static object Call(Form1 form, string routine)
		{
			// Invokes a private parameterless instance method by name and returns its result,
			// which is null for a void one.
			return typeof(Form1).GetMethod(routine, BindingFlags.Instance | BindingFlags.NonPublic).Invoke(form, null);
		}

		/// <summary>A PDF with one page for each (width, height, rotation), each page marked at its top left.</summary>
		private string Pdf(string name, params int[] pages)
		{
			string path = Path.Combine(dir, name);
			iTextSharp.text.Document document = new iTextSharp.text.Document();
			MemoryStream plain = new MemoryStream();
			PdfWriter writer = PdfWriter.GetInstance(document, plain);
			// pages holds triples, so i steps by three; the first size is set before Open so that
			// the first page takes it.
			for (int i = 0; i < pages.Length; i += 3)
			{
				document.SetPageSize(new iTextSharp.text.Rectangle(pages[i], pages[i + 1]));
				if (i == 0) document.Open(); else document.NewPage();
				// A filled 100 by 50 box whose top edge is the page top marks the top left corner.
				writer.DirectContent.Rectangle(0, pages[i + 1] - 50, 100, 50);
				writer.DirectContent.Fill();
			}
			document.Close();
			PdfReader reader = new PdfReader(plain.ToArray());
			for (int i = 0; i < pages.Length; i += 3)
			{
				// The rotation is written into each page dictionary afterwards; i / 3 + 1 is the
				// page number, so i = 3 gives page 2.
				reader.GetPageN(i / 3 + 1).Put(PdfName.Rotate, new PdfNumber(pages[i + 2]));
			}
			new PdfStamper(reader, new FileStream(path, FileMode.Create)).Close();
			return path;
		}

		/// <summary>
		/// Where a point of a page's own space shows, as fractions of the shown width and height from the top left:
		/// through the page's cm matrices (the merged pages draw only their imported page) and its /Rotate.
		/// </summary>
		private static PointF Shown(PdfReader reader, int page, float x, float y)
		{
			string content = Encoding.ASCII.GetString(reader.GetPageContent(page));
			// Matches are applied last first, because a later cm acts on the point before an
			// earlier one; each maps x to a x + c y + e and y to b x + d y + f.
			foreach (Match m in Regex.Matches(content, @"(\S+) (\S+) (\S+) (\S+) (\S+) (\S+) cm").Cast<Match>().Reverse())
			{
				float[] k = Enumerable.Range(1, 6).Select(i => float.Parse(m.Groups[i].Value, CultureInfo.InvariantCulture)).ToArray();
				float nx = k[0] * x + k[2] * y + k[4];
				y = k[1] * x + k[3] * y + k[5];
				x = nx;
			}
			iTextSharp.text.Rectangle box = reader.GetPageSize(page);
			float u = x / box.Width, v = y / box.Height;
			// Maps the fractions to the displayed page with 0,0 at its top left. For example, the
			// marker point (0, height) on an unrotated page gives u = 0 and v = 1, shown at (0,
			// 0); with /Rotate 90 it shows at (1, 0), the top right.
			switch (reader.GetPageRotation(page))
			{
				case 90: return new PointF(v, u);
				case 180: return new PointF(1 - u, v);
				case 270: return new PointF(1 - v, 1 - u);
				default: return new PointF(u, 1 - v);
			}
		}

		[Fact]
		public void StartInstallsLanguageFilesAndCaptionsTheShownForm()
		{
			string data = MyProject.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData;
			foreach (string f in Directory.GetFiles(data)) File.Delete(f);
			File.WriteAllText(Path.Combine(data, "iniziaty.ini"), "-1\nEnglish\n 1\n");
			Run(form => Assert.Equal("Load PDF File", form.Button1.Text));
			Assert.Equal(5, Directory.GetFiles(data, "*_tool.trl").Length);
		}

		[Fact]
		public void AddInsertAndRemoveRows()
		{
			string a = Pdf("a.pdf", 100, 100, 0), b = Pdf("b.pdf", 100, 100, 0), c = Pdf("c.pdf", 100, 100, 0);
			Run(form =>
			{
				using (new Dialogs(a))
					form.Button1.PerformClick();
				Assert.False(form.Button2.Enabled);
				using (new Dialogs(b))
					form.Button1.PerformClick();
				Assert.True(form.Button2.Enabled);
				// Button6 inserts the chosen file before the selected row, so c lands between a
				// and b.
				form.ListBox1.SelectedIndex = 1;
				using (new Dialogs(c))
					form.Button6.PerformClick();
				Assert.Equal(new[] { a, c, b }, form.ListBox1.Items.Cast<string>());
				// Removing row 0 twice leaves only b; one row disables Button2 again, and Button4
				// stays enabled until the last row is gone.
				form.ListBox1.SelectedIndex = 0;
				form.Button4.PerformClick();
				form.ListBox1.SelectedIndex = 0;
				form.Button4.PerformClick();
				Assert.Equal(new[] { b }, form.ListBox1.Items.Cast<string>());
				Assert.False(form.Button2.Enabled);
				Assert.True(form.Button4.Enabled);
				form.ListBox1.SelectedIndex = 0;
				form.Button4.PerformClick();
				Assert.False(form.Button4.Enabled);
			});
		}

		[Fact]
		public void MergeKeepsListOrderSizesAndUprightPages()
		{
			// Merge ends the program once done, so its routines are called as Button2 calls them.
			string a = Pdf("a.pdf", 595, 842, 0, 595, 842, 90), b = Pdf("b.pdf", 420, 595, 270, 300, 400, 0);
			string output = Path.Combine(dir, "out.pdf");
			Run(form =>
			{
				// b is added before a, so the merged pages should come as b's two and then a's
				// two, the order that readers and pages list.
				using (new Dialogs(b, a))
				{
					form.Button1.PerformClick();
					form.Button1.PerformClick();
				}
				using (new Dialogs(output))
					Assert.True((bool)Call(form, "salva"));
				Assert.True((bool)Call(form, "prep"));
				Call(form, "ELABO");
			});
			PdfReader merged = new PdfReader(output), ra = new PdfReader(a), rb = new PdfReader(b);
			PdfReader[] readers = { rb, rb, ra, ra };
			int[] pages = { 1, 2, 1, 2 };
			Assert.Equal(4, merged.NumberOfPages);
			for (int i = 0; i < 4; i++)
			{
				iTextSharp.text.Rectangle want = readers[i].GetPageSizeWithRotation(pages[i]), got = merged.GetPageSizeWithRotation(i + 1);
				// Sizes are compared with rotation applied, so a rotated source page must keep the
				// width and height it shows.
				Assert.Equal(want.Width + "x" + want.Height, got.Width + "x" + got.Height);
				float top = readers[i].GetPageSize(pages[i]).Height;
				// The marker's corner, (0, height) in page space, must show at the same place, so
				// the content keeps its orientation.
				Assert.Equal(Shown(readers[i], pages[i], 0, top), Shown(merged, i + 1, 0, top));
			}
		}

		[Fact]
		public void MergeWithAnUnreadablePdfIsNotReportedAsDone()
		{
			// Button2 shows the success message and ends only when ELABO says all was merged.
			string a = Pdf("a.pdf", 100, 100, 0), bad = Path.Combine(dir, "bad.pdf");
			File.WriteAllText(bad, "not a PDF");
			Run(form =>
			{
				using (new Dialogs(a, bad))
				{
					form.Button1.PerformClick();
					form.Button1.PerformClick();
				}
				using (new Dialogs(Path.Combine(dir, "out.pdf")))
					Assert.True((bool)Call(form, "salva"));
				Assert.True((bool)Call(form, "prep"));
				Assert.False((bool)Call(form, "ELABO"));
			});
		}

		[Fact]
		public void PreviewNavigatesOnlyWithARowSelected()
		{
			// Mono's WebBrowser renders nothing: Navigate only clears its private documentReady flag.
			FieldInfo ready = typeof(WebBrowserBase).GetField("documentReady", BindingFlags.Instance | BindingFlags.NonPublic);
			string a = Pdf("a.pdf", 100, 100, 0);
			Run(form =>
			{
				using (new Dialogs(a))
					form.Button1.PerformClick();
				// Set to true first so that a clear by Navigate can be seen: with no selection
				// Button5 leaves it, and with row 0 selected it clears it.
				ready.SetValue(form.WebBrowser1, true);
				form.Button5.PerformClick();
				Assert.True((bool)ready.GetValue(form.WebBrowser1));
				form.ListBox1.SelectedIndex = 0;
				form.Button5.PerformClick();
				Assert.False((bool)ready.GetValue(form.WebBrowser1));
			});
		}

		[Fact]
		public void EachLanguageRecaptionsTheButtons()
		{
			Run(form =>
			{
				var languages = new[]
				{
					new { item = form.EnglishToolStripMenuItem, load = "Load PDF File", exit = "Exit Program" },
					new { item = form.FrancaiseToolStripMenuItem, load = "Charger fichier PDF", exit = "Quitter programme" },
					new { item = form.RomanToolStripMenuItem, load = "Încarcă fișier PDF", exit = "Ieșire program" },
					new { item = form.SpainToolStripMenuItem, load = "Cargar archivo PDF", exit = "Salir del programa" },
					new { item = form.ItalianoToolStripMenuItem, load = "Carica File PDF", exit = "Esci Programma" },
				};
				foreach (var language in languages)
				{
					// The items are clicked in turn, and each must be checked and recaption both
					// buttons in its own language.
					language.item.PerformClick();
					Assert.True(language.item.Checked);
					Assert.Equal(language.load, form.Button1.Text);
					Assert.Equal(language.exit, form.Button3.Text);
				}
			});
		}

		[Fact]
		public void InfoOpensTheAboutBoxAgainAfterItIsClosed()
		{
			Run(form =>
			{
				form.InfoToolStripMenuItem.PerformClick();
				// Single also proves that exactly one about box is open, so after Close the second
				// lookup finds only the newly opened one.
				AboutBox1 first = Application.OpenForms.OfType<AboutBox1>().Single();
				Assert.True(first.Visible);
				first.Close();
				form.InfoToolStripMenuItem.PerformClick();
				AboutBox1 second = Application.OpenForms.OfType<AboutBox1>().Single();
				Assert.True(second.Visible);
			});
		}

		[Fact]
		public void ExitDeletesTheTempFolder()
		{
			// Exit ends the program, so the routine it calls before that is called as Button3 calls it.
			Run(form =>
			{
				// A file inside the folder shows that erasefile removes the folder together with
				// its contents.
				File.WriteAllText(Module1.datamio + "000.pdf", "");
				Call(form, "erasefile");
				Assert.False(Directory.Exists(Module1.datamio));
			});
		}
	}
}
