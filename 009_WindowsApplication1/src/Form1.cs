/*
 * Lets the user build an ordered list of PDF files, preview one, and merge them into a single PDF
 * with iTextSharp. Form1_Load prepares a work folder under the user's temp directory and calls
 * Module1.leggi. Every list edit keeps Module1.indice equal to the item count and enables or
 * disables the merge and remove buttons from it. A merge runs salva to pick the output path into
 * Module1.miofile, then prep to copy each listed file into the work folder under a zero-padded
 * index name, then ELABO to sort those copies and append them page by page through AddPdf. After a
 * reported success, and on exit, the work folder is deleted and the application ends.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using iTextSharp.text.pdf;
using System.Drawing;
namespace WindowsApplication1
{
	[DesignerGenerated]
	public class Form1 : Form
	{
		private IContainer components;
		/// <summary>
		/// Each control field is reached through a property of the same name, and for buttons and
		/// menu items that property's setter moves the Click handler from the old control to the
		/// new one.
		/// </summary>
		[AccessedThroughProperty("OpenFileDialog1")]
		private OpenFileDialog _OpenFileDialog1;

		[AccessedThroughProperty("SaveFileDialog1")]
		private SaveFileDialog _SaveFileDialog1;

		[AccessedThroughProperty("Button2")]
		private Button _Button2;

		[AccessedThroughProperty("Button1")]
		private Button _Button1;

		[AccessedThroughProperty("ListBox1")]
		private ListBox _ListBox1;

		[AccessedThroughProperty("ProgressBar1")]
		private ProgressBar _ProgressBar1;

		[AccessedThroughProperty("Button3")]
		private Button _Button3;

		[AccessedThroughProperty("Button4")]
		private Button _Button4;

		[AccessedThroughProperty("WebBrowser1")]
		private WebBrowser _WebBrowser1;

		[AccessedThroughProperty("Button5")]
		private Button _Button5;

		[AccessedThroughProperty("Button6")]
		private Button _Button6;

		[AccessedThroughProperty("MenuStrip1")]
		private MenuStrip _MenuStrip1;

		[AccessedThroughProperty("ToolStripMenuItem1")]
		private ToolStripMenuItem _ToolStripMenuItem1;

		[AccessedThroughProperty("InfoToolStripMenuItem")]
		private ToolStripMenuItem _InfoToolStripMenuItem;

		[AccessedThroughProperty("LToolStripMenuItem")]
		private ToolStripMenuItem _LToolStripMenuItem;

		[AccessedThroughProperty("EnglishToolStripMenuItem")]
		private ToolStripMenuItem _EnglishToolStripMenuItem;

		[AccessedThroughProperty("ItalianoToolStripMenuItem")]
		private ToolStripMenuItem _ItalianoToolStripMenuItem;

		[AccessedThroughProperty("FrancaiseToolStripMenuItem")]
		private ToolStripMenuItem _FrancaiseToolStripMenuItem;

		[AccessedThroughProperty("RomanToolStripMenuItem")]
		private ToolStripMenuItem _RomanToolStripMenuItem;

		[AccessedThroughProperty("SpainToolStripMenuItem")]
		private ToolStripMenuItem _SpainToolStripMenuItem;

		/// <summary>
		/// Load is subscribed before InitializeComponent runs. The control assignments in
		/// InitializeComponent go through the property setters, which is where each Click handler
		/// gets attached.
		/// </summary>
		[DebuggerNonUserCode]
		public Form1()
		{
			base.Load += new EventHandler(Form1_Load);
			InitializeComponent();
		}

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
		/// Button2 (merge) and Button4 (remove) start disabled until the list has entries.
		/// OpenFileDialog1.FileName is preset to "OpenFileDialog1", and the add and insert handlers
		/// test for exactly that string. The RTF filter on SaveFileDialog1 is replaced with a PDF
		/// filter in salva before the dialog is shown.
		/// </summary>
		[DebuggerStepThrough]
		private void InitializeComponent()
		{
			ComponentResourceManager resources = new ComponentResourceManager(typeof(Form1));
			OpenFileDialog1 = new OpenFileDialog();
			SaveFileDialog1 = new SaveFileDialog();
			Button2 = new Button();
			Button1 = new Button();
			ListBox1 = new ListBox();
			ProgressBar1 = new ProgressBar();
			Button3 = new Button();
			Button4 = new Button();
			WebBrowser1 = new WebBrowser();
			Button5 = new Button();
			Button6 = new Button();
			MenuStrip1 = new MenuStrip();
			ToolStripMenuItem1 = new ToolStripMenuItem();
			InfoToolStripMenuItem = new ToolStripMenuItem();
			LToolStripMenuItem = new ToolStripMenuItem();
			EnglishToolStripMenuItem = new ToolStripMenuItem();
			ItalianoToolStripMenuItem = new ToolStripMenuItem();
			FrancaiseToolStripMenuItem = new ToolStripMenuItem();
			RomanToolStripMenuItem = new ToolStripMenuItem();
			SpainToolStripMenuItem = new ToolStripMenuItem();
			MenuStrip1.SuspendLayout();
			base.SuspendLayout();
			OpenFileDialog1.FileName = "OpenFileDialog1";
			OpenFileDialog1.Filter = "File PDF (*.pdf)|*.pdf";
			OpenFileDialog1.RestoreDirectory = true;
			SaveFileDialog1.Filter = "File RTF  (*.rtf)|*.rtf";
			Button2.Enabled = false;
			Button2.FlatStyle = FlatStyle.Popup;
			Button2.ForeColor = Color.FromArgb(224, 224, 224);
			Button2.Image = (Image)resources.GetObject("Button2.Image");
			Button2.ImageAlign = ContentAlignment.TopCenter;
			Button2.Location = new Point(526, 97);
			Button2.Name = "Button2";
			Button2.Size = new Size(110, 60);
			Button2.TabIndex = 13;
			Button2.Text = "Unisci Lista PDF";
			Button2.TextAlign = ContentAlignment.BottomCenter;
			Button2.UseVisualStyleBackColor = true;
			Button1.Cursor = Cursors.Hand;
			Button1.FlatStyle = FlatStyle.Popup;
			Button1.ForeColor = Color.FromArgb(224, 224, 224);
			Button1.Image = (Image)resources.GetObject("Button1.Image");
			Button1.ImageAlign = ContentAlignment.TopCenter;
			Button1.Location = new Point(526, 31);
			Button1.Name = "Button1";
			Button1.Size = new Size(110, 60);
			Button1.TabIndex = 12;
			Button1.Text = "Carica File PDF";
			Button1.TextAlign = ContentAlignment.BottomCenter;
			Button1.UseVisualStyleBackColor = true;
			ListBox1.BackColor = Color.FromArgb(64, 64, 64);
			ListBox1.BorderStyle = BorderStyle.None;
			ListBox1.Font = new Font("Microsoft Sans Serif", 9f, FontStyle.Regular, GraphicsUnit.Point, 0);
			ListBox1.ForeColor = Color.FromArgb(224, 224, 224);
			ListBox1.FormattingEnabled = true;
			ListBox1.HorizontalScrollbar = true;
			ListBox1.ItemHeight = 15;
			ListBox1.Location = new Point(-2, 30);
			ListBox1.Name = "ListBox1";
			ListBox1.ScrollAlwaysVisible = true;
			ListBox1.Size = new Size(522, 105);
			ListBox1.TabIndex = 14;
			ProgressBar1.Anchor = (AnchorStyles.Top | AnchorStyles.Left | AnchorStyles.Right);
			ProgressBar1.Location = new Point(0, 446);
			ProgressBar1.Name = "ProgressBar1";
			ProgressBar1.Size = new Size(649, 10);
			ProgressBar1.Style = ProgressBarStyle.Continuous;
			ProgressBar1.TabIndex = 15;
			Button3.FlatStyle = FlatStyle.Popup;
			Button3.ForeColor = Color.FromArgb(224, 224, 224);
			Button3.Image = (Image)resources.GetObject("Button3.Image");
			Button3.ImageAlign = ContentAlignment.TopCenter;
			Button3.Location = new Point(526, 363);
			Button3.Name = "Button3";
			Button3.Size = new Size(110, 60);
			Button3.TabIndex = 16;
			Button3.Text = "Esci Programma";
			Button3.TextAlign = ContentAlignment.BottomCenter;
			Button3.UseVisualStyleBackColor = true;
			Button4.Enabled = false;
			Button4.FlatStyle = FlatStyle.Popup;
			Button4.ForeColor = Color.FromArgb(224, 224, 224);
			Button4.Image = (Image)resources.GetObject("Button4.Image");
			Button4.ImageAlign = ContentAlignment.TopCenter;
			Button4.Location = new Point(526, 163);
			Button4.Name = "Button4";
			Button4.Size = new Size(110, 60);
			Button4.TabIndex = 17;
			Button4.Text = "Elimina Riga";
			Button4.TextAlign = ContentAlignment.BottomCenter;
			Button4.UseVisualStyleBackColor = true;
			WebBrowser1.Location = new Point(-2, 145);
			WebBrowser1.MinimumSize = new Size(20, 20);
			WebBrowser1.Name = "WebBrowser1";
			WebBrowser1.Size = new Size(522, 295);
			WebBrowser1.TabIndex = 18;
			Button5.FlatStyle = FlatStyle.Popup;
			Button5.ForeColor = Color.FromArgb(224, 224, 224);
			Button5.Image = (Image)resources.GetObject("Button5.Image");
			Button5.ImageAlign = ContentAlignment.TopCenter;
			Button5.Location = new Point(526, 297);
			Button5.Name = "Button5";
			Button5.Size = new Size(110, 60);
			Button5.TabIndex = 19;
			Button5.Text = "Anteprima";
			Button5.TextAlign = ContentAlignment.BottomCenter;
			Button5.UseVisualStyleBackColor = true;
			Button6.FlatStyle = FlatStyle.Popup;
			Button6.ForeColor = Color.FromArgb(224, 224, 224);
			Button6.Image = (Image)resources.GetObject("Button6.Image");
			Button6.ImageAlign = ContentAlignment.TopCenter;
			Button6.Location = new Point(526, 229);
			Button6.Name = "Button6";
			Button6.Size = new Size(110, 60);
			Button6.TabIndex = 20;
			Button6.Text = "Inserisci PDF";
			Button6.TextAlign = ContentAlignment.BottomCenter;
			Button6.UseVisualStyleBackColor = true;
			MenuStrip1.BackColor = Color.Transparent;
			MenuStrip1.Items.AddRange(new ToolStripItem[2]
			{
				ToolStripMenuItem1,
				LToolStripMenuItem
			});
			MenuStrip1.Location = new Point(0, 0);
			MenuStrip1.Name = "MenuStrip1";
			MenuStrip1.RenderMode = ToolStripRenderMode.Professional;
			MenuStrip1.Size = new Size(646, 24);
			MenuStrip1.TabIndex = 21;
			MenuStrip1.Text = "MenuStrip1";
			ToolStripMenuItem1.DropDownItems.AddRange(new ToolStripItem[1]
			{
				InfoToolStripMenuItem
			});
			ToolStripMenuItem1.ForeColor = Color.Silver;
			ToolStripMenuItem1.Name = "ToolStripMenuItem1";
			ToolStripMenuItem1.Size = new Size(43, 20);
			ToolStripMenuItem1.Text = "? ....";
			InfoToolStripMenuItem.Image = (Image)resources.GetObject("InfoToolStripMenuItem.Image");
			InfoToolStripMenuItem.Name = "InfoToolStripMenuItem";
			InfoToolStripMenuItem.Size = new Size(152, 22);
			InfoToolStripMenuItem.Text = "Info ....";
			LToolStripMenuItem.DropDownItems.AddRange(new ToolStripItem[5]
			{
				EnglishToolStripMenuItem,
				ItalianoToolStripMenuItem,
				FrancaiseToolStripMenuItem,
				RomanToolStripMenuItem,
				SpainToolStripMenuItem
			});
			LToolStripMenuItem.ForeColor = Color.Silver;
			LToolStripMenuItem.Name = "LToolStripMenuItem";
			LToolStripMenuItem.Size = new Size(50, 20);
			LToolStripMenuItem.Text = "Lingua";
			EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem";
			EnglishToolStripMenuItem.Size = new Size(152, 22);
			EnglishToolStripMenuItem.Text = "English";
			ItalianoToolStripMenuItem.Name = "ItalianoToolStripMenuItem";
			ItalianoToolStripMenuItem.Size = new Size(152, 22);
			ItalianoToolStripMenuItem.Text = "Italiano";
			FrancaiseToolStripMenuItem.Name = "FrancaiseToolStripMenuItem";
			FrancaiseToolStripMenuItem.Size = new Size(152, 22);
			FrancaiseToolStripMenuItem.Text = "Francaise";
			RomanToolStripMenuItem.Name = "RomanToolStripMenuItem";
			RomanToolStripMenuItem.Size = new Size(152, 22);
			RomanToolStripMenuItem.Text = "Roman";
			SpainToolStripMenuItem.Name = "SpainToolStripMenuItem";
			SpainToolStripMenuItem.Size = new Size(152, 22);
			SpainToolStripMenuItem.Text = "Spain";
			AutoScaleDimensions = new SizeF(6f, 13f);
			base.AutoScaleMode = AutoScaleMode.Font;
			BackColor = Color.FromArgb(64, 64, 64);
			base.ClientSize = new Size(646, 459);
			base.Controls.Add(Button6);
			base.Controls.Add(Button5);
			base.Controls.Add(WebBrowser1);
			base.Controls.Add(Button4);
			base.Controls.Add(Button3);
			base.Controls.Add(ProgressBar1);
			base.Controls.Add(ListBox1);
			base.Controls.Add(Button2);
			base.Controls.Add(Button1);
			base.Controls.Add(MenuStrip1);
			base.DoubleBuffered = true;
			FormBorderStyle = FormBorderStyle.FixedDialog;
			Icon = (Icon)resources.GetObject("$this.Icon");
			MainMenuStrip = MenuStrip1;
			MaximizeBox = false;
			MinimizeBox = false;
			base.Name = "Form1";
			StartPosition = FormStartPosition.CenterScreen;
			Text = "Welvelio PDF ";
			MenuStrip1.ResumeLayout(false);
			MenuStrip1.PerformLayout();
			base.ResumeLayout(false);
			PerformLayout();
		}

		internal virtual OpenFileDialog OpenFileDialog1
		{
			[DebuggerNonUserCode]
			get
			{
				return _OpenFileDialog1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_OpenFileDialog1 = value;
			}
		}

		internal virtual SaveFileDialog SaveFileDialog1
		{
			[DebuggerNonUserCode]
			get
			{
				return _SaveFileDialog1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_SaveFileDialog1 = value;
			}
		}

		internal virtual Button Button2
		{
			[DebuggerNonUserCode]
			get
			{
				return _Button2;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				// The handler is removed from the previous button before the field is replaced, so
				// an old control stops calling into this form. The new button gets exactly one
				// subscription, and a null value leaves no control wired.
				EventHandler value2 = Button2_Click_1;
				if (_Button2 != null)
				{
					_Button2.Click -= value2;
				}
				_Button2 = value;
				if (_Button2 != null)
				{
					_Button2.Click += value2;
				}
			}
		}

		internal virtual Button Button1
		{
			[DebuggerNonUserCode]
			get
			{
				return _Button1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button1_Click;
				if (_Button1 != null)
				{
					_Button1.Click -= value2;
				}
				_Button1 = value;
				if (_Button1 != null)
				{
					_Button1.Click += value2;
				}
			}
		}

		internal virtual ListBox ListBox1
		{
			[DebuggerNonUserCode]
			get
			{
				return _ListBox1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ListBox1 = value;
			}
		}

		internal virtual ProgressBar ProgressBar1
		{
			[DebuggerNonUserCode]
			get
			{
				return _ProgressBar1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ProgressBar1 = value;
			}
		}

		internal virtual Button Button3
		{
			[DebuggerNonUserCode]
			get
			{
				return _Button3;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button3_Click;
				if (_Button3 != null)
				{
					_Button3.Click -= value2;
				}
				_Button3 = value;
				if (_Button3 != null)
				{
					_Button3.Click += value2;
				}
			}
		}

		internal virtual Button Button4
		{
			[DebuggerNonUserCode]
			get
			{
				return _Button4;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button4_Click;
				if (_Button4 != null)
				{
					_Button4.Click -= value2;
				}
				_Button4 = value;
				if (_Button4 != null)
				{
					_Button4.Click += value2;
				}
			}
		}

		internal virtual WebBrowser WebBrowser1
		{
			[DebuggerNonUserCode]
			get
			{
				return _WebBrowser1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_WebBrowser1 = value;
			}
		}

		internal virtual Button Button5
		{
			[DebuggerNonUserCode]
			get
			{
				return _Button5;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button5_Click;
				if (_Button5 != null)
				{
					_Button5.Click -= value2;
				}
				_Button5 = value;
				if (_Button5 != null)
				{
					_Button5.Click += value2;
				}
			}
		}

		internal virtual Button Button6
		{
			[DebuggerNonUserCode]
			get
			{
				return _Button6;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = Button6_Click;
				if (_Button6 != null)
				{
					_Button6.Click -= value2;
				}
				_Button6 = value;
				if (_Button6 != null)
				{
					_Button6.Click += value2;
				}
			}
		}

		internal virtual MenuStrip MenuStrip1
		{
			[DebuggerNonUserCode]
			get
			{
				return _MenuStrip1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_MenuStrip1 = value;
			}
		}

		internal virtual ToolStripMenuItem ToolStripMenuItem1
		{
			[DebuggerNonUserCode]
			get
			{
				return _ToolStripMenuItem1;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				_ToolStripMenuItem1 = value;
			}
		}

		internal virtual ToolStripMenuItem InfoToolStripMenuItem
		{
			[DebuggerNonUserCode]
			get
			{
				return _InfoToolStripMenuItem;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = InfoToolStripMenuItem_Click;
				if (_InfoToolStripMenuItem != null)
				{
					_InfoToolStripMenuItem.Click -= value2;
				}
				_InfoToolStripMenuItem = value;
				if (_InfoToolStripMenuItem != null)
				{
					_InfoToolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual ToolStripMenuItem LToolStripMenuItem
		{
			[DebuggerNonUserCode]
			get
			{
				return _LToolStripMenuItem;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = LToolStripMenuItem_Click;
				if (_LToolStripMenuItem != null)
				{
					_LToolStripMenuItem.Click -= value2;
				}
				_LToolStripMenuItem = value;
				if (_LToolStripMenuItem != null)
				{
					_LToolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual ToolStripMenuItem EnglishToolStripMenuItem
		{
			[DebuggerNonUserCode]
			get
			{
				return _EnglishToolStripMenuItem;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = EnglishToolStripMenuItem_Click;
				if (_EnglishToolStripMenuItem != null)
				{
					_EnglishToolStripMenuItem.Click -= value2;
				}
				_EnglishToolStripMenuItem = value;
				if (_EnglishToolStripMenuItem != null)
				{
					_EnglishToolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual ToolStripMenuItem ItalianoToolStripMenuItem
		{
			[DebuggerNonUserCode]
			get
			{
				return _ItalianoToolStripMenuItem;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = ItalianoToolStripMenuItem_Click;
				if (_ItalianoToolStripMenuItem != null)
				{
					_ItalianoToolStripMenuItem.Click -= value2;
				}
				_ItalianoToolStripMenuItem = value;
				if (_ItalianoToolStripMenuItem != null)
				{
					_ItalianoToolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual ToolStripMenuItem FrancaiseToolStripMenuItem
		{
			[DebuggerNonUserCode]
			get
			{
				return _FrancaiseToolStripMenuItem;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = FrancaiseToolStripMenuItem_Click;
				if (_FrancaiseToolStripMenuItem != null)
				{
					_FrancaiseToolStripMenuItem.Click -= value2;
				}
				_FrancaiseToolStripMenuItem = value;
				if (_FrancaiseToolStripMenuItem != null)
				{
					_FrancaiseToolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual ToolStripMenuItem RomanToolStripMenuItem
		{
			[DebuggerNonUserCode]
			get
			{
				return _RomanToolStripMenuItem;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = RomanToolStripMenuItem_Click;
				if (_RomanToolStripMenuItem != null)
				{
					_RomanToolStripMenuItem.Click -= value2;
				}
				_RomanToolStripMenuItem = value;
				if (_RomanToolStripMenuItem != null)
				{
					_RomanToolStripMenuItem.Click += value2;
				}
			}
		}

		internal virtual ToolStripMenuItem SpainToolStripMenuItem
		{
			[DebuggerNonUserCode]
			get
			{
				return _SpainToolStripMenuItem;
			}
			[DebuggerNonUserCode]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set
			{
				EventHandler value2 = SpainToolStripMenuItem_Click;
				if (_SpainToolStripMenuItem != null)
				{
					_SpainToolStripMenuItem.Click -= value2;
				}
				_SpainToolStripMenuItem = value;
				if (_SpainToolStripMenuItem != null)
				{
					_SpainToolStripMenuItem.Click += value2;
				}
			}
		}

		/// <summary>
		/// Appends Module1.file_scelto to the list and refreshes Module1.indice. Merging needs at least
		/// two entries, and removing needs at least one.
		/// </summary>
		private void LISTA()
		{
			ListBox1.Items.Add(Module1.file_scelto);
			Module1.indice = ListBox1.Items.Count;
			if (Module1.indice > 1)
			{
				Button2.Enabled = true;
			}
			if (Module1.indice < 1)
			{
				Button4.Enabled = false;
			}
			else
			{
				Button4.Enabled = true;
			}
		}

		/// <summary>
		/// The filter is set again before every show. If the dialog is cancelled, the list is left
		/// as it is.
		/// </summary>
		private void Button1_Click(object sender, EventArgs e)
		{
			try
			{
				OpenFileDialog1.Filter = "File PDF (*.pdf)|*.pdf";
				if (OpenFileDialog1.ShowDialog() != DialogResult.OK)
				{
					return;
				}
				Module1.file_scelto = OpenFileDialog1.FileName;
				// A file name still equal to the preset "OpenFileDialog1" is treated as nothing
				// chosen. Any other path is appended through LISTA.
				if (!Operators.CompareString(Module1.file_scelto, "OpenFileDialog1", false).Equals(0))
				{
					LISTA();
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show("Error: " + ex.Message);
			}
		}

		/// <summary>
		/// Merge sequence: salva chooses the output file, prep copies the listed files into the
		/// work folder, and ELABO combines them. If salva returns false, nothing further happens.
		/// </summary>
		private void Button2_Click_1(object sender, EventArgs e)
		{
			// The bar is reset so that the percentages ELABO sets for this run start from zero.
			ProgressBar1.Value = 0;
			bool saved = salva();
			if (saved)
			{
				bool prepared = prep();
				if (!saved)
				{
					MessageBox.Show(Module1.lig[10]);
					erasefile();
					ProjectData.EndApp();
				}
				// ELABO runs only when prep succeeded, through short-circuit evaluation. On
				// success the user sees message 9 with the output path, the work folder is deleted
				// and the program exits. Otherwise message 8 is shown and the form stays open with
				// the list intact.
				if (saved && prepared && ELABO())
				{
					MessageBox.Show(Module1.lig[9] + "\n" + Module1.miofile);
					erasefile();
					ProjectData.EndApp();
				}
				else
				{
					MessageBox.Show(Module1.lig[8]);
				}
			}
		}

		/// <summary>
		/// Returns whether an output path was chosen, judged only by whether
		/// SaveFileDialog1.FileName is non-empty afterwards. An empty name clears Module1.miofile,
		/// and ELABO then refuses to run.
		/// </summary>
		private bool salva()
		{
			bool result;
			try
			{
				SaveFileDialog1.Filter = "File PDF (*.pdf)|*.pdf";
				SaveFileDialog1.ShowDialog();
				if (!Operators.CompareString(SaveFileDialog1.FileName, "", false).Equals(0))
				{
					Module1.miofile = SaveFileDialog1.FileName;
					result = true;
				}
				else
				{
					result = false;
					Module1.miofile = "";
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show("Error: " + ex.Message);
				result = false;
			}
			return result;
		}

		/// <summary>
		/// Copies the first Module1.indice list entries into the work folder as 000.pdf, 001.pdf
		/// and so on. The originals are left untouched, and list order becomes file-name order.
		/// </summary>
		private bool prep()
		{
			// Old copies are removed first. Otherwise PDFs left from an earlier run would be
			// picked up by ELABO's "*.pdf" scan and merged in.
			erasefile1();
			for (int i = 0; i < Module1.indice; i++)
			{
				string source = Conversions.ToString(ListBox1.Items[i]);
				// Conversion.Str writes non-negative numbers with a leading space, so Trim is
				// needed before measuring the length. For example, i = 7 gives " 7", then "7", and
				// is padded to "007". i = 42 becomes "042", and i = 123 is left as is.
				string number = Strings.Trim(Conversion.Str(i));
				switch (Strings.Len(number))
				{
				case 1:
					number = "00" + number;
					break;
				case 2:
					number = "0" + number;
					break;
				}
				// Module1.datamio ends with a backslash, so the target for i = 7 is the work
				// folder plus "007.pdf". Three-digit padding makes ELABO's name sort match list
				// order for indexes up to 999.
				string target = Module1.datamio + number + ".pdf";
				// CopyFile is called without an overwrite flag, so it relies on erasefile1 having
				// cleared same-named files beforehand.
				WindowsApplication1.My.MyProject.Computer.FileSystem.CopyFile(source, target);
			}
			return true;
		}

		/// <summary>
		/// Deletes the whole work folder with everything in it. Any failure is ignored, so calling
		/// it when the folder is already gone is harmless.
		/// </summary>
		private void erasefile()
		{
			try
			{
				WindowsApplication1.My.MyProject.Computer.FileSystem.DeleteDirectory(Module1.datamio, DeleteDirectoryOption.DeleteAllContents);
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Removes only the top-level .pdf files in the work folder and keeps the folder itself. An
		/// error is shown in a message box, and prep still goes on with the copying.
		/// </summary>
		private void erasefile1()
		{
			try
			{
				DirectoryInfo directoryInfo = new DirectoryInfo(Module1.datamio);
				FileInfo[] files = directoryInfo.GetFiles("*.pdf", System.IO.SearchOption.TopDirectoryOnly);
				foreach (FileInfo fileInfo in files)
				{
					fileInfo.Delete();
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show("Error: " + ex.Message);
			}
		}

		/// <summary>
		/// Sets up the shared paths. Module1.datamio becomes Temp\dir_temp_pdf\ with a trailing
		/// backslash, for building file names in prep. Module1.datamioy becomes the same folder
		/// without that backslash, for ELABO. Module1.datamiox gets the application-data folder. If
		/// any step throws, the message is shown and Module1.leggi is not reached.
		/// </summary>
		private void Form1_Load(object sender, EventArgs e)
		{
			try
			{
				Module1.datamiox = WindowsApplication1.My.MyProject.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData + "\\";
				Module1.datamioy = WindowsApplication1.My.MyProject.Computer.FileSystem.SpecialDirectories.Temp + "\\";
				Module1.datamio = WindowsApplication1.My.MyProject.Computer.FileSystem.SpecialDirectories.Temp + "\\";
				// CreateDirectory does nothing if the folder already exists, so a folder left from
				// an earlier run is reused.
				Directory.CreateDirectory(Module1.datamio + "dir_temp_pdf\\");
				Module1.datamio += "dir_temp_pdf\\";
				Module1.datamioy += "dir_temp_pdf";
				Module1.leggi();
			}
			catch (Exception ex)
			{
				MessageBox.Show("Error: " + ex.Message);
			}
		}

		/// <summary>
		/// Appends every page of one source file to the open output document. The pages are drawn
		/// as imported templates on the writer's direct content, so the output shows the source
		/// pages' content as it is.
		/// </summary>
		private void AddPdf(string sInFilePath, ref iTextSharp.text.Document oPdfDoc, ref PdfWriter oPdfWriter)
		{
			PdfContentByte directContent = oPdfWriter.DirectContent;
			PdfReader pdfReader = new PdfReader(sInFilePath);
			int numberOfPages = pdfReader.NumberOfPages;
			int page = 0;
			// PdfReader numbers pages from 1. Incrementing before use makes page run from 1 to
			// NumberOfPages. A file with zero pages adds nothing.
			while (page < numberOfPages)
			{
				page++;
				int pageRotation = pdfReader.GetPageRotation(page);
				PdfImportedPage importedPage = oPdfWriter.GetImportedPage(pdfReader, page);
				// The page size has to be set before NewPage, because it applies to the page that
				// NewPage starts. For example, a 595 x 842 page marked with rotation 90 yields a
				// new page of 842 x 595.
				oPdfDoc.SetPageSize(pdfReader.GetPageSizeWithRotation(page));
				oPdfDoc.NewPage();
				// For 90 degrees, the matrix (0, -1, 1, 0) turns the imported page a quarter turn.
				// Shifting it up by the rotated height brings it back into the visible area. For 270,
				// (0, 1, -1, 0) turns it the other way, shifted right by the rotated width. Every
				// other rotation is placed unchanged.
				if (pageRotation == 90)
				{
					directContent.AddTemplate(importedPage, 0f, -1f, 1f, 0f, 0f, pdfReader.GetPageSizeWithRotation(page).Height);
				}
				else if (pageRotation == 270)
				{
					directContent.AddTemplate(importedPage, 0f, 1f, -1f, 0f, pdfReader.GetPageSizeWithRotation(page).Width, 0f);
				}
				else
				{
					directContent.AddTemplate(importedPage, 1f, 0f, 0f, 1f, 0f, 0f);
				}
			}
		}

		/// <summary>
		/// Merges every PDF in the work folder into Module1.miofile, in name order, and returns
		/// whether all of them were merged.
		/// Module1.datamioy names the same folder as Module1.datamio, just without the trailing
		/// backslash.
		/// </summary>
		private bool ELABO()
		{
			bool result = true;
			string path = Module1.datamioy;
			DirectoryInfo directoryInfo = new DirectoryInfo(path);
			string outputPath = Module1.miofile;
			// An empty output path stops the merge before any file is touched.
			if (Operators.CompareString(Module1.miofile, "", false).Equals(0))
			{
				return false;
			}
			// Any existing output file is removed first. If it cannot be deleted, for instance
			// because it is open elsewhere, messages 6 and 7 frame the path and the merge stops.
			if (System.IO.File.Exists(outputPath))
			{
				try
				{
					System.IO.File.Delete(outputPath);
				}
				catch (Exception)
				{
					MessageBox.Show(Module1.lig[6] + outputPath + Module1.lig[7]);
					return false;
				}
			}
			// If the work folder holds no PDFs, false is returned and no output file is created.
			string[] files = Directory.GetFiles(path, "*.pdf");
			if (files.Length == 0)
			{
				return false;
			}
			iTextSharp.text.Document document = new iTextSharp.text.Document();
			// FileMode.Create creates the file, or truncates it if it already exists. The stream
			// is passed to the writer, and the writer's Close finishes it.
			FileStream fileStream = new FileStream(outputPath, FileMode.Create);
			PdfWriter writer = PdfWriter.GetInstance(document, fileStream);
			document.Open();
			// All entries share the same folder prefix, so sorting the full paths orders them by
			// the numbered names from prep, for example 000.pdf, 001.pdf, 002.pdf.
			Array.Sort(files);
			for (int i = 0; i < files.Length; i++)
			{
				string file = files[i];
				// The bar is set before each file is added, so it reaches 100 as the last file
				// starts. With 3 files it shows 33, then 67, then 100.
				ProgressBar1.Value = (int)Math.Round((double)(i + 1) / files.Length * 100.0);
				// A file that fails to read is logged to the console and skipped, and the merge
				// carries on with the rest, but is not reported as done.
				try
				{
					AddPdf(file, ref document, ref writer);
				}
				catch (Exception ex3)
				{
					Console.WriteLine(file + "\t" + ex3.Message);
					result = false;
				}
			}
			// The document is closed before the writer. If closing fails, the output stream is
			// closed and the partly written output file is deleted.
			try
			{
				document.Close();
				writer.Close();
			}
			catch (Exception ex5)
			{
				Console.WriteLine(ex5.Message);
				result = false;
				try
				{
					fileStream.Close();
					System.IO.File.Delete(outputPath);
				}
				catch (Exception)
				{
				}
			}
			return result;
		}

		/// <summary>
		/// Exit deletes the work folder before ending the application, so copies made by prep are
		/// not left in the temp directory.
		/// </summary>
		private void Button3_Click(object sender, EventArgs e)
		{
			erasefile();
			ProjectData.EndApp();
		}

		/// <summary>
		/// Without a selection nothing happens. Otherwise the selected entry is removed and both
		/// buttons are recomputed from the new count. Going from 2 items to 1 disables merging, and
		/// going from 1 to 0 disables removing.
		/// </summary>
		private void Button4_Click(object sender, EventArgs e)
		{
			if (ListBox1.SelectedIndex == -1)
			{
				return;
			}
			ListBox1.Items.RemoveAt(ListBox1.SelectedIndex);
			Module1.indice = ListBox1.Items.Count;
			if (Module1.indice > 1)
			{
				Button2.Enabled = true;
			}
			else
			{
				Button2.Enabled = false;
			}
			if (Module1.indice < 1)
			{
				Button4.Enabled = false;
			}
			else
			{
				Button4.Enabled = true;
			}
		}

		/// <summary>
		/// Inserts a newly chosen file at the selected index, which pushes the selected entry and
		/// everything after it down by one. With no selection the dialog is not shown at all.
		/// </summary>
		private void Button6_Click(object sender, EventArgs e)
		{
			try
			{
				if (ListBox1.SelectedIndex != -1)
				{
					OpenFileDialog1.Filter = "File PDF (*.pdf)|*.pdf";
					if (OpenFileDialog1.ShowDialog() != DialogResult.OK)
					{
						return;
					}
					Module1.file_scelto = OpenFileDialog1.FileName;
					// The same "OpenFileDialog1" test as in Button1_Click skips the case where no
					// new name was set.
					if (!Operators.CompareString(Module1.file_scelto, "OpenFileDialog1", false).Equals(0))
					{
						ListBox1.Items.Insert(ListBox1.SelectedIndex, Module1.file_scelto);
						Module1.indice = ListBox1.Items.Count;
						// With at least two entries merging is enabled, and with at least one
						// removing is enabled, using the same thresholds as Button4_Click.
						if (Module1.indice > 1)
						{
							Button2.Enabled = true;
						}
						else
						{
							Button2.Enabled = false;
						}
						if (Module1.indice < 1)
						{
							Button4.Enabled = false;
						}
						else
						{
							Button4.Enabled = true;
						}
					}
				}
			}
			catch (Exception ex)
			{
				MessageBox.Show("Error: " + ex.Message);
			}
		}

		/// <summary>
		/// Show, not ShowDialog, opens the about form without blocking the main window.
		/// </summary>
		private void InfoToolStripMenuItem_Click(object sender, EventArgs e)
		{
			WindowsApplication1.My.MyProject.Forms.AboutBox1.Show();
		}

		/// <summary>
		/// Previews the selected entry by navigating the embedded browser to its file path. Without
		/// a selection nothing happens, and any navigation exception is swallowed.
		/// </summary>
		private void Button5_Click(object sender, EventArgs e)
		{
			if (ListBox1.SelectedIndex == -1)
			{
				return;
			}
			try
			{
				string url = Conversions.ToString(ListBox1.Items[ListBox1.SelectedIndex]);
				WebBrowser1.Navigate(url);
			}
			catch (Exception)
			{
			}
		}

		/// <summary>
		/// Each language item passes its own number to Module1.check_elimina and then sets
		/// Module1.lingua. The numbers do not follow menu order (Roman 3, Francaise 4, Spain 6), so
		/// each number must stay paired with its item.
		/// </summary>
		private void EnglishToolStripMenuItem_Click(object sender, EventArgs e)
		{
			Module1.check_elimina(1);
			Module1.lingua = "English";
		}

		private void ItalianoToolStripMenuItem_Click(object sender, EventArgs e)
		{
			Module1.check_elimina(2);
			Module1.lingua = "Italiano";
		}

		private void FrancaiseToolStripMenuItem_Click(object sender, EventArgs e)
		{
			Module1.check_elimina(4);
			Module1.lingua = "Francaise";
		}

		private void RomanToolStripMenuItem_Click(object sender, EventArgs e)
		{
			Module1.check_elimina(3);
			Module1.lingua = "Roman";
		}

		private void SpainToolStripMenuItem_Click(object sender, EventArgs e)
		{
			Module1.check_elimina(6);
			Module1.lingua = "Spain";
		}

		private void LToolStripMenuItem_Click(object sender, EventArgs e)
		{
		}
	}
}
