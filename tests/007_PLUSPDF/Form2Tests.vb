Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports iTextSharp.text.pdf
Imports iTextSharp.text.pdf.parser
Imports PLUS_PDF
Imports Xunit

Public Class Form2Tests
    Inherits Avvio

    ''' <summary>The editor with a two-page PDF opened, then text typed in place of the PDF's.</summary>
    Private Function Editor(Optional testo As String = Nothing) As Form2
        Avvia()
        Dim f2 = DefaultForm(Of Form2)()
        f2.Show()
        ' The Dialogs object answers the open dialog with the PDF's path; the pages hold "doc
        ' pagina 1" and "doc pagina 2".
        Using d As New Dialogs(CreaPdf("doc", iTextSharp.text.PageSize.A4, iTextSharp.text.PageSize.A4))
            f2.PDFToolStripMenuItem.PerformClick()
        End Using
        ' Replaces the extracted PDF text only when a text is given.
        If testo IsNot Nothing Then f2.RichTextBoxPrintCtrl1.Text = testo
        Return f2
    End Function

    ''' <summary>Lets the editor's Timer1 tick.</summary>
    Private Shared Sub Attendi()
        Dim fine = Now.AddMilliseconds(300)
        Do While Now < fine
            ' DoEvents pumps the window messages queued on this thread, Timer1's ticks among them,
            ' for 300 ms.
            Application.DoEvents()
        Loop
    End Sub

    Private Shared Function Lungo() As String
        ' 120 lines, more than fit on one page, so printing and PDF export need several pages.
        Return String.Join(vbLf, Enumerable.Range(1, 120).Select(Function(i) "Riga numero " & i & " del testo da stampare"))
    End Function

    <Fact>
    Public Sub ApreUnPdfConIlTestoDiTutteLePagineEAnnullaMostraLig35()
        Dim f2 = Editor()
        ' The text of both pages is joined with nothing between them.
        Assert.Equal("doc pagina 1doc pagina 2", f2.RichTextBoxPrintCtrl1.Text)
        Using d As New Dialogs() With {.OnOther = Sub(f) Premi(f, "Cancel")}
            f2.ToolStripButton1.PerformClick()
            ' Cancelling the window opened by ToolStripButton1 produces exactly one message,
            ' lig(35).
            Assert.Equal({lig(35)}, d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub LAnteprimaMostraIlPdfAperto()
        Dim f2 = Editor()
        Dim vista As Dialog1 = Nothing
        Using d As New Dialogs() With {.OnOther = Sub(f)
                                                      vista = TryCast(f, Dialog1)
                                                      ' Keeps the preview window for the assertion below
                                                      ' and closes it with OK.
                                                      vista.OK_Button.PerformClick()
                                                  End Sub}
            f2.ToolStripMenuItem4.PerformClick()
        End Using
        Assert.NotNull(vista)
        ' The preview's path equals the opened file's path.
        Assert.Equal(miofile, ante)
        Assert.EndsWith("doc.pdf", ante)
    End Sub

    <Fact>
    Public Sub ApreUnFileRtf()
        Dim f2 = Editor()
        Dim rtf = Path.Combine(Cartella, "a.rtf")
        File.WriteAllText(rtf, "{\rtf1\ansi {\b grassetto} e tondo\par}")
        Using d As New Dialogs(rtf)
            f2.OPENTXT.PerformClick()
        End Using
        ' TrimEnd drops any line end the control appends; the bold formatting does not appear in
        ' Text.
        Assert.Equal("grassetto e tondo", f2.RichTextBoxPrintCtrl1.Text.TrimEnd())
        Assert.False(f2.ToolStripButton3.Enabled)
    End Sub

    <Fact>
    Public Sub SalvaComeRtfEComeTesto()
        Dim f2 = Editor("prima riga" & vbLf & "seconda")
        Dim rtf = Path.Combine(Cartella, "b.rtf"), txt = Path.Combine(Cartella, "b.txt")
        Using d As New Dialogs(rtf)
            f2.RTFToolStripMenuItem.PerformClick()
        End Using
        ' Set before the click, so the save dialog starts on its second filter and
        ' ToolStripButton2 writes plain text, which the last check reads back.
        f2.SaveFileDialog1.FilterIndex = 2
        Using d As New Dialogs(txt)
            f2.ToolStripButton2.PerformClick()
        End Using
        Assert.Contains("seconda", File.ReadAllText(rtf))
        Assert.StartsWith("{\rtf", File.ReadAllText(rtf))
        ' Blank lines are dropped so the check doesn't depend on how line ends are written.
        Assert.Equal({"prima riga", "seconda"}, File.ReadAllLines(txt).Where(Function(l) l <> ""))
    End Sub

    <Fact>
    Public Sub ScriveIlTestoComePdfSuQuantePagineServono()
        Dim f2 = Editor(Lungo())
        Dim pdf = Path.Combine(Cartella, "testo.pdf")
        Using d As New Dialogs(pdf)
            f2.ToolStripMenuItem8.PerformClick()
        End Using
        Dim r As New PdfReader(pdf)
        Assert.True(r.NumberOfPages > 1)
        ' 595 points is the width of an A4 page.
        Assert.Equal(595, r.GetPageSize(1).Width)
        ' The lambda reads r when called, so after r is reassigned below it reads the second PDF;
        ' removing empty entries keeps page breaks from adding lines.
        Dim letto = Function() String.Concat(Enumerable.Range(1, r.NumberOfPages).Select(Function(p) PdfTextExtractor.GetTextFromPage(r, p) & vbLf))
        Assert.Equal(Lungo().Split(vbLf), letto().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
        ' Text copied earlier, here or in another program, stays out of the PDF, which holds the document.
        Clipboard.SetText("copiato prima")
        pdf = Path.Combine(Cartella, "testo2.pdf")
        Using d As New Dialogs(pdf)
            f2.ToolStripMenuItem8.PerformClick()
        End Using
        r = New PdfReader(pdf)
        Assert.Equal(Lungo().Split(vbLf), letto().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub ImmagineCarattereColoreAllineamentoEMargini()
        Dim f2 = Editor("testo da formattare")
        Dim bmp = Path.Combine(Cartella, "i.bmp")
        Using b As New Bitmap(8, 8)
            b.Save(bmp)
        End Using
        Using d As New Dialogs(bmp)
            f2.ToolStripButton13.PerformClick()
        End Using
        ' After the insertion the clipboard holds an image.
        Assert.True(Clipboard.ContainsImage())
        Dim r = f2.RichTextBoxPrintCtrl1
        ' Font, then colour, for the first five letters, each dialog answered with the given button.
        Dim carattereEColore = Sub(tasto As String)
                                   Using d As New Dialogs() With {.OnOther = Sub(f) Premi(f, tasto)}
                                       ' Selecting again before each command keeps both commands
                                       ' on the same five letters.
                                       r.Select(0, 5)
                                       f2.FontToolStripMenuItem.PerformClick()
                                       r.Select(0, 5)
                                       f2.ColorToolStripMenuItem.PerformClick()
                                   End Using
                               End Sub
        ' Preset values; clicking OK in each dialog applies them to the selection.
        f2.FontDialog1.Font = New Drawing.Font(FontFamily.GenericSerif, 20)
        f2.ColorDialog1.Color = Color.Red
        carattereEColore("OK")
        r.Select(0, 5)
        f2.CenterToolStripMenuItem.PerformClick()
        ' Reads back inside the formatted span, away from its edges.
        r.Select(1, 2)
        Assert.Equal(20, r.SelectionFont.Size)
        Assert.Equal(Color.Red.ToArgb(), r.SelectionColor.ToArgb())
        Assert.Equal(HorizontalAlignment.Center, r.SelectionAlignment)
        ' Cancel leaves the selection's font and colour as they are.
        f2.FontDialog1.Font = New Drawing.Font(FontFamily.GenericSansSerif, 8)
        f2.ColorDialog1.Color = Color.Blue
        carattereEColore("Cancel")
        r.Select(1, 2)
        Assert.Equal(20, r.SelectionFont.Size)
        Assert.Equal(Color.Red.ToArgb(), r.SelectionColor.ToArgb())
        f2.ToolStripTextBox2.Text = "300"
        f2.ToolStripTextBox2.PerformClick()
        ' Clicking the box after typing applies its number as the right margin.
        Assert.Equal(300, r.RightMargin)
        f2.ToolStripTextBox3.Text = "4"
        f2.ToolStripTextBox3.PerformClick()
        f2.MarginSXToolStripMenuItem.PerformClick()
        ' With 4 typed in ToolStripTextBox3, MarginSXToolStripMenuItem moves the right margin from
        ' 300 to 600.
        Assert.Equal(600, r.RightMargin)
        ' The boxes show the font size and the two margin values, each with a leading space.
        Assert.Equal({" 20", " 600", " 4"}, {f2.ToolStripTextBox1.Text, f2.ToolStripTextBox2.Text, f2.ToolStripTextBox3.Text})
    End Sub

    <Fact>
    Public Sub ModificaEZoomDaMenuBarraEMenuContestualeAbilitatiDaTimer1()
        Dim f2 = Editor("ciao mondo")
        Dim r = f2.RichTextBoxPrintCtrl1
        Assert.Same(f2.ContextMenuStrip1, r.ContextMenuStrip)
        r.Select(0, 0)
        ' Attendi lets Timer1 update the items' Enabled state before each check; with nothing
        ' selected, Cut is off.
        Attendi()
        Assert.False(f2.CutToolStripMenuItem.Enabled)
        f2.SelezionaTuttoToolStripMenuItem.PerformClick()
        Attendi()
        ' Selecting all lets Timer1 enable ToolStripButton6, which then cuts the whole text.
        Assert.True(f2.ToolStripButton6.Enabled)
        f2.ToolStripButton6.PerformClick()
        Assert.Equal("", r.Text)
        Attendi()
        ' After the cut, Timer1 enables PasteToolStripMenuItem1 and ToolStripMenuItem1; the latter
        ' brings the text back, and Redo takes it out again.
        Assert.True(f2.PasteToolStripMenuItem1.Enabled And f2.ToolStripMenuItem1.Enabled)
        f2.ToolStripMenuItem1.PerformClick()
        Assert.Equal("ciao mondo", r.Text)
        Attendi()
        f2.RedoToolStripMenuItem.PerformClick()
        Assert.Equal("", r.Text)
        f2.ToolStripButton4.PerformClick()
        f2.ToolStripMenuItem6.PerformClick()
        f2.CopyToolStripMenuItem1.PerformClick()
        r.Select(r.TextLength, 0)
        f2.ToolStripButton8.PerformClick()
        ' By now the text is back, copied whole and pasted at its end, so it begins with two
        ' copies.
        Assert.StartsWith("ciao mondociao mondo", r.Text)
        f2.ToolStripButton10.PerformClick()
        f2.ZoomToolStripMenuItem.PerformClick()
        ' Compared to three decimals because ZoomFactor is a single-precision float.
        Assert.Equal(1.2, r.ZoomFactor, 3)
        f2.ZoomToolStripMenuItem1.PerformClick()
        f2.ToolStripMenuItem3.PerformClick()
        f2.ToolStripButton11.PerformClick()
        ' The remaining zoom commands bring the factor back to 1.
        Assert.Equal(1, r.ZoomFactor, 3)
    End Sub

    <Fact>
    Public Sub StampantiImpostaPaginaStampaEAnteprima()
        Const breve = "Prima riga stampata" & vbLf & "Seconda riga stampata"
        Dim f2 = Editor(breve)
        ' The printer list includes one named exactly PDF.
        Assert.Contains("PDF", f2.ToolStripComboBox1.Items.Cast(Of String))
        Using d As New Dialogs() With {.OnOther = Sub(f)
                                                      ' Premi checks the Landscape radio button before OK
                                                      ' closes page setup.
                                                      Premi(f, "Landscape")
                                                      Premi(f, "OK")
                                                  End Sub}
            f2.ToolStripMenuItem10.PerformClick()
        End Using
        Assert.True(f2.PrintDocument1.DefaultPageSettings.Landscape)
        ' The preview's Print button prints the document; in Mono's preview window that button does nothing (and
        ' the preview keeps the document's print controller), so the test first prints the document as that
        ' button does. cups-pdf writes into the PDF folder of the account's home.
        Dim cartellaPdf = Path.Combine(File.ReadAllLines("/etc/passwd").Select(Function(l) l.Split(":"c)).First(Function(c) c(0) = Environment.UserName)(5), "PDF")
        ' One second earlier than now, so a PDF stamped within the same second still counts as
        ' new.
        Dim prima = Now.AddSeconds(-1)
        f2.PrintDocument1.Print()
        Dim letto As String = Nothing
        ' Polls once a second, for up to a minute, while the print queue writes the file.
        For i = 1 To 60
            Threading.Thread.Sleep(1000)
            For Each stampato In If(Directory.Exists(cartellaPdf), New DirectoryInfo(cartellaPdf).GetFiles("*.pdf"), {}).Where(Function(x) x.LastWriteTime > prima)
                ' A PDF still being written can fail to open; the empty Catch lets a later pass
                ' retry it.
                Try
                    Using pig = UglyToad.PdfPig.PdfDocument.Open(stampato.FullName)
                        ' Only a landscape first page is read, which shows that the page setup
                        ' reached the printout.
                        If pig.GetPage(1).Width > pig.GetPage(1).Height Then letto = String.Join(" ", pig.GetPage(1).GetWords().Select(Function(w) w.Text))
                    End Using
                Catch
                End Try
            Next
            ' The words come back space-separated, so the two lines are compared joined by a
            ' space.
            If letto = breve.Replace(vbLf, " ") Then Exit For
        Next
        Assert.Equal(breve.Replace(vbLf, " "), letto)
        f2.RichTextBoxPrintCtrl1.Text = Lungo()
        Dim pagine = 0
        ' Counts the pages the preview renders.
        AddHandler f2.PrintDocument1.PrintPage, Sub() pagine += 1
        ' Closed once the preview has drawn its pages (as a user looks at them first), or after five seconds.
        Dim attese = 0
        Using d As New Dialogs() With {.OnOther = Sub(f)
                                                      attese += 1
                                                      If pagine > 0 OrElse attese > 100 Then Premi(f, "Close")
                                                  End Sub}
            f2.ToolStripMenuItem9.PerformClick()
        End Using
        ' The long text must spread over more than one page; the count is shown if it does not.
        Assert.True(pagine > 1, pagine & " pages")
    End Sub

    <Fact>
    Public Sub EsciLasciaIlTestoNegliAppuntiEChiude()
        Dim f2 = Editor("resta negli appunti")
        f2.ExitToolStripMenuItem.PerformClick()
        Assert.Equal("resta negli appunti", Clipboard.GetText())
        ' Exit hides the editor after putting its text on the clipboard.
        Assert.False(f2.Visible)
    End Sub
End Class
