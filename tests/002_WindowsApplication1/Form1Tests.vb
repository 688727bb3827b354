Imports System.IO
Imports System.Reflection
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports WindowsApplication1
Imports Xunit

Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly F As Form1 = DefaultForm(Of Form1)()
    ''' <summary>
    ''' This is the folder where the program reads and writes iniziatx.ini and the language files.
    ''' </summary>
    Private ReadOnly Datamiox As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "/"
    Private ReadOnly Casa As String = Environment.GetEnvironmentVariable("HOME") & "/"
    ''' <summary>
    ''' The build output holds the .trl files and WindowsApplication1.exe that the last test starts.
    ''' </summary>
    Private ReadOnly Uscita As String = AppDomain.CurrentDomain.BaseDirectory & "/"
    ''' <summary>
    ''' Friend WithEvents controls compile to non-public instance properties, so these flags are
    ''' what reflection needs to reach them.
    ''' </summary>
    Private Const Nascosti As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic

    Public Sub New()
        ' The language files where the start would put them.
        For Each trl In Directory.GetFiles(Uscita, "*.trl")
            ' Overwrite is on because each test builds a new instance and copies the files again.
            File.Copy(trl, Datamiox & Path.GetFileName(trl), True)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        F.Dispose()
    End Sub

    ' The form's controls are Friend to the program: reached by name, as its designer names them.
    Private Function Voce(nome As String) As ToolStripMenuItem
        Return CType(GetType(Form1).GetProperty(nome, Nascosti).GetValue(F), ToolStripMenuItem)
    End Function

    Private Function Testo() As RichTextBox
        Return CType(F.Controls("RichTextBox1"), RichTextBox)
    End Function

    Private Function Pdf(nome As String, ParamArray pagine As String()) As String
        ' iTextSharp ignores NewPage on a page still empty, so each string gets exactly one page:
        ' two strings give two pages.
        Dim doc As New Document()
        PdfWriter.GetInstance(doc, New FileStream(Casa & nome, FileMode.Create))
        doc.Open()
        For Each p In pagine
            doc.NewPage()
            doc.Add(New Paragraph(p))
        Next
        doc.Close()
        Return Casa & nome
    End Function

    Private Sub Apri(file As String)
        Using New Dialogs(file)
            Voce("PDFToolStripMenuItem").PerformClick()
        End Using
    End Sub

    <Fact>
    Public Sub ApriPdfMetteIlTestoDiOgniPaginaEAccendeIMenu()
        F.Show()
        Apri(Pdf("due.pdf", "Pagina uno", "Pagina due"))
        ' \s* accepts any whitespace, or none, between the texts of the two pages.
        Assert.Matches("^Pagina uno\s*Pagina due$", Testo().Text)
        Assert.True(Testo().Visible)
        Assert.True(Voce("ChangeToolStripMenuItem").Enabled And Voce("RTFToolStripMenuItem").Enabled And Voce("ToolStripMenuItem4").Enabled)

        ' A file that is not a PDF must leave the text menus disabled again after a good PDF had
        ' enabled them.
        File.WriteAllText(Casa & "finto.pdf", "non un PDF")
        Apri(Casa & "finto.pdf")
        Assert.False(Voce("ChangeToolStripMenuItem").Enabled)
    End Sub

    <Fact>
    Public Sub AnnullaNelDialogoNonRileggeIlPdfPrecedente()
        F.Show()
        Apri(Pdf("annulla.pdf", "Pagina uno"))
        Testo().Text = "Testo modificato"
        Using d As New Dialogs()
            ' The dialog is cancelled, so the edited text must survive instead of being replaced
            ' by the previous PDF.
            d.OnOther = Sub(dialogo) dialogo.CancelButton.PerformClick()
            Voce("PDFToolStripMenuItem").PerformClick()
        End Using
        Assert.Equal("Testo modificato", Testo().Text)
    End Sub

    <Fact>
    Public Sub SalvaComeRtfOTestoSecondoIlFiltroScelto()
        F.Show()
        Apri(Pdf("uno.pdf", "Pagina uno"))
        ' Filter index 0 should write RTF and index 1 plain text; the file names' extensions match
        ' those filters.
        For Each scelta In {New With {.Filtro = 0, .File = "uno.rtf"}, New With {.Filtro = 1, .File = "uno.txt"}}
            Using d As New Dialogs()
                ' The lambda captures this per-pass copy rather than the loop variable.
                Dim s = scelta
                d.OnOther = Sub(dialogo)
                                ' The dialog's window keeps its FileDialog in a private owner
                                ' field. Its private combo boxes and button are set as a user
                                ' would: filter, then name, then Save.
                                Dim fd = dialogo.GetType().GetField("owner", Nascosti).GetValue(dialogo)
                                CType(GetType(FileDialog).GetField("fileTypeComboBox", Nascosti).GetValue(fd), ComboBox).SelectedIndex = s.Filtro
                                CType(GetType(FileDialog).GetField("fileNameComboBox", Nascosti).GetValue(fd), ComboBox).Text = Casa & s.File
                                CType(GetType(FileDialog).GetField("openSaveButton", Nascosti).GetValue(fd), Button).PerformClick()
                            End Sub
                Voce("RTFToolStripMenuItem").PerformClick()
            End Using
        Next
        ' Every RTF document begins with the {\rtf header, while the .txt file must hold only the
        ' page text.
        Assert.StartsWith("{\rtf", File.ReadAllText(Casa & "uno.rtf"))
        Assert.Equal("Pagina uno", File.ReadAllText(Casa & "uno.txt").Trim())
    End Sub

    <Fact>
    Public Sub ModificaDalMenuEDalMenuContestuale()
        F.Show()
        Apri(Pdf("alfa.pdf", "alfa"))
        Voce("SelezionaTuttoToolStripMenuItem").PerformClick()
        Voce("CopyToolStripMenuItem").PerformClick()
        Assert.Equal("alfa", Clipboard.GetText())
        ' After Select All and Copy, Cut empties the box, Undo brings the text back, Redo cuts it
        ' again, and Paste restores "alfa" from the clipboard.
        Voce("CutToolStripMenuItem").PerformClick()
        Assert.Equal("", Testo().Text)
        Voce("UndoToolStripMenuItem").PerformClick()
        Assert.Equal("alfa", Testo().Text)
        Voce("RedoToolStripMenuItem").PerformClick()
        Assert.Equal("", Testo().Text)
        Voce("PasteToolStripMenuItem").PerformClick()
        Assert.Equal("alfa", Testo().Text.TrimEnd())

        ' Here the same edits run through the context menu items, starting with the select-all
        ' that Cut then acts on.
        Voce("ToolStripMenuItem6").PerformClick()
        Voce("CutToolStripMenuItem1").PerformClick()
        Assert.Equal("", Testo().Text)
        Voce("ToolStripMenuItem1").PerformClick()
        Assert.Equal("alfa", Testo().Text.TrimEnd())
        Voce("RedoToolStripMenuItem1").PerformClick()
        Assert.Equal("", Testo().Text)
        Clipboard.SetText("beta")
        Voce("PasteToolStripMenuItem1").PerformClick()
        Assert.Equal("beta", Testo().Text)
        ' The clipboard is emptied so that only the context menu's Copy can put "beta" back.
        Clipboard.Clear()
        Voce("ToolStripMenuItem6").PerformClick()
        Voce("CopyToolStripMenuItem1").PerformClick()
        Assert.Equal("beta", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub ZoomTraUnoETreDalMenuEDalMenuContestuale()
        F.Show()
        Apri(Pdf("zoom.pdf", "zoom"))
        For i = 1 To 20
            Voce("ToolStripMenuItem2").PerformClick()
        Next
        ' The last step up starts just under 3 and ends just over it.
        Assert.InRange(Testo().ZoomFactor, 2.95, 3.15)
        ' Thirty steps down are more than enough to reach the floor of 1 from about 3.
        For i = 1 To 30
            Voce("ZoomToolStripMenuItem1").PerformClick()
        Next
        Assert.InRange(Testo().ZoomFactor, 0.95, 1.05)
        Voce("ZoomToolStripMenuItem").PerformClick()
        Voce("ZoomToolStripMenuItem").PerformClick()
        Voce("ToolStripMenuItem3").PerformClick()
        ' Starting from 1, two steps up and one down leave one step of about 0.1: 1 + 0.1 + 0.1 -
        ' 0.1 = 1.1.
        Assert.InRange(Testo().ZoomFactor, 1.05, 1.15)
    End Sub

    <Fact>
    Public Sub AnteprimaMostraIlBrowserEChiudiRimetteIlTesto()
        F.Show()
        Dim file = Pdf("anteprima.pdf", "anteprima")
        Apri(file)
        Using d As New Dialogs()
            Voce("VisualizzaPDFToolStripMenuItem").PerformClick()
            ' The only message shown is the path of the PDF that is being previewed.
            Assert.Equal({file}, d.Messages)
        End Using
        Assert.True(F.Controls("WebBrowser1").Visible)
        Assert.False(Testo().Visible)
        Voce("ChiudiAnteprimaToolStripMenuItem").PerformClick()
        Assert.False(F.Controls("WebBrowser1").Visible)
        Assert.True(Testo().Visible)
        Assert.False(Voce("ChiudiAnteprimaToolStripMenuItem").Enabled)
    End Sub

    <Fact>
    Public Sub PrimoAvvioScriveIniziatxInItaliano()
        ' Deleting the ini file makes this start behave as the first one.
        File.Delete(Datamiox & "iniziatx.ini")
        F.Show()
        ' The first start writes exactly these three lines and selects Italian, as the Italian
        ' menu text confirms.
        Assert.Equal({"-1", "Italiano", " 2"}, File.ReadAllLines(Datamiox & "iniziatx.ini"))
        Assert.True(Voce("ItalianoToolStripMenuItem").Checked)
        Assert.Equal("Apri File PDF", Voce("PDFToolStripMenuItem").Text)
    End Sub

    <Fact>
    Public Sub OgniLinguaRititolaIMenuESpuntaLaVoce()
        F.Show()
        Dim voci = {"English", "Italiano", "Francaise", "Roman", "Spain"}
        For Each lingua In voci
            Voce(lingua & "ToolStripMenuItem").PerformClick()
            ' Read as the program reads it: in the system's default encoding.
            Dim lig = File.ReadAllLines(Datamiox & lingua & "_text.trl", Text.Encoding.Default)
            Assert.Equal(21, lig.Length)
            Assert.Equal(lig(0), Voce("PDFToolStripMenuItem").Text)
            Assert.Equal(lig(14), Voce("ChangeToolStripMenuItem").Text)
            Assert.Equal(lig(15), Voce("ToolStripMenuItem1").Text)
            Assert.Equal(lig(9), Voce("ExitToolStripMenuItem").Text)
            ' Only the chosen language's item is checked; all the others are cleared.
            Assert.Equal({lingua}, voci.Where(Function(v) Voce(v & "ToolStripMenuItem").Checked))
        Next
    End Sub

    <Fact>
    Public Sub LaLinguaDellaSuiteVinceENascondeIlMenuLingua()
        ' sxconf.cff in the suite's folder: its sixth and seventh lines give the language.
        Dim suite = Casa & "torsalor24/"
        Directory.CreateDirectory(suite)
        ' The sixth line names the language.
        File.WriteAllLines(suite & "sxconf.cff", {"", "", "", "", "", "Spain", "6"})
        Dim modulo = GetType(Form1).Assembly.GetType("WindowsApplication1.Module1")
        ' Here datamiox has no "Software TorsaLor" folder, so leggi keeps the suite folder it is given.
        modulo.GetField("dir_torsalor").SetValue(Nothing, suite)
        Try
            F.Show()
        Finally
            ' The field is shared, so it is reset even when Show throws, so that later tests do
            ' not read the suite folder.
            modulo.GetField("dir_torsalor").SetValue(Nothing, Nothing)
        End Try
        Assert.True(Voce("SpainToolStripMenuItem").Checked)
        Assert.Equal("Abrir archivo PDF", Voce("PDFToolStripMenuItem").Text)
        Assert.False(Voce("LinguaToolStripMenuItem").Visible)
    End Sub

    <Fact>
    Public Sub InformazioniApreLaFinestraConTitoloEVersione()
        F.Show()
        For volta = 1 To 2
            Voce("InformazioniToolStripMenuItem").PerformClick()
            ' Single also checks that the second click, after the first window was closed, leaves
            ' one Info window open and not two.
            Dim info = Application.OpenForms.OfType(Of Info).Single()
            Assert.True(info.Visible)
            Assert.Equal("Import PDF - Text", info.Text)
            ' The first control holds the text that carries the version.
            Assert.Contains("1.0.0.0", info.Controls(0).Text)
            info.Close()
        Next
    End Sub

    <Fact>
    Public Sub EsciLasciaIlTestoNegliAppuntiEChiudeIlProgramma()
        ' Exit ends the process (End): this test runs again in a runner of its own, which Exit ends. The
        ' clipboard is read as that process ends.
        If Environment.GetEnvironmentVariable("ESCI") = "1" Then
            ' Other handlers cannot run once Exit ends the process, so the clipboard is printed on
            ' ProcessExit.
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Console.WriteLine("Appunti: " & Clipboard.GetText())
            F.Show()
            Apri(Pdf("esci.pdf", "Testo da tenere"))
            Voce("ExitToolStripMenuItem").PerformClick()
            Return
        End If
        ' The same runner executable is started again on this assembly with -method, so that only
        ' this test runs, in a child process.
        Dim avvio As New ProcessStartInfo("mono", String.Format("""{0}"" ""{1}"" -noshadow -method {2}.{3}", Environment.GetCommandLineArgs()(0),
            GetType(Form1Tests).Assembly.Location, GetType(Form1Tests).FullName, NameOf(EsciLasciaIlTestoNegliAppuntiEChiudeIlProgramma))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        avvio.EnvironmentVariables("ESCI") = "1"
        Using p = Process.Start(avvio)
            Dim uscita = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Assert.Contains("Appunti: Testo da tenere", uscita)
            ' A missing "Finished:" shows the runner never reached its summary, because Exit ended
            ' the process during the test.
            Assert.DoesNotContain("Finished:", uscita)
            Assert.Equal(0, p.ExitCode)
        End Using
    End Sub

    <Fact>
    Public Sub AvvioInstallaLeLingueMancantiEApreIlProgramma()
        ' Mono places the application-data folder under XDG_CONFIG_HOME, so the started program
        ' uses this fresh folder.
        Dim config = Casa & "avvio/"
        Dim cartella = config & "Software TorsaLor/Import PDF - Text/1.0.0.0/"
        Directory.CreateDirectory(cartella)
        ' An English file already present must not be replaced by the start.
        File.WriteAllText(cartella & "English_text.trl", "gia' presente")
        Dim avvio As New ProcessStartInfo("mono", """" & Uscita & "WindowsApplication1.exe""") With {.UseShellExecute = False}
        avvio.EnvironmentVariables("XDG_CONFIG_HOME") = config
        Using p = Process.Start(avvio)
            ' Form1_Load writes iniziatx.ini at the first start.
            For attesa = 1 To 300
                If File.Exists(cartella & "iniziatx.ini") Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' The program must still be running once the ini file exists, which shows the window
            ' opened instead of the process ending.
            Dim vivo = Not p.HasExited
            If vivo Then p.Kill()
            Assert.True(vivo)
        End Using
        Assert.Equal("gia' presente", File.ReadAllText(cartella & "English_text.trl"))
        For Each lingua In {"Italiano", "Francaise", "Roman", "Spain"}
            ' Each missing language file is installed with exactly the content of the one in the
            ' build output.
            Assert.Equal(File.ReadAllText(Uscita & lingua & "_text.trl"), File.ReadAllText(cartella & lingua & "_text.trl"))
        Next
    End Sub
End Class
