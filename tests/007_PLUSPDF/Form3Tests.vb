Imports System.IO
Imports System.Windows.Forms
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports PLUS_PDF
Imports Xunit

Public Class Form3Tests
    Inherits Avvio

    Private Function Unione() As Form3
        Avvia()
        Dim f3 = DefaultForm(Of Form3)()
        f3.Show()
        Return f3
    End Function

    ''' <summary>Drags row da with the right button and drops it on row su, as the mouse does; with Ctrl held, a copy.</summary>
    Private Shared Sub Trascina(lista As ListBox, da As Integer, su As Integer, Optional ctrl As Boolean = False)
        Dim p = lista.PointToScreen(Drawing.Point.Add(lista.GetItemRectangle(da).Location, New Drawing.Size(20, 5)))
        Dim q = lista.PointToScreen(Drawing.Point.Add(lista.GetItemRectangle(su).Location, New Drawing.Size(20, 5)))
        Dim tasto = If(ctrl, "keydown ctrl ", "")
        ' Mono's drag gives KeyState 0 with Ctrl held, so the Copy that Windows gives for Ctrl (KeyState bit 8) is set here.
        Dim copia As DragEventHandler = Sub(o, e) If Control.ModifierKeys = Keys.Control Then e.Effect = DragDropEffects.Copy
        AddHandler lista.DragOver, copia
        Dim mouse = Process.Start("xdotool", $"mousemove {p.X} {p.Y} sleep 0.3 {tasto}mousedown 3 mousemove {p.X} {p.Y - 5} sleep 0.3 mousemove {q.X} {q.Y} sleep 0.3 mouseup 3 {tasto.Replace("down", "up")}")
        Do Until mouse.HasExited
            Application.DoEvents()
        Loop
        Application.DoEvents()
        RemoveHandler lista.DragOver, copia
    End Sub

    <Fact>
    Public Sub LElencoSiComponeAggiungendoInserendoTogliendoESvuotando()
        Dim f3 = Unione()
        Dim a = CreaPdf("a", PageSize.A4), b = CreaPdf("b", PageSize.A4), c = CreaPdf("c", PageSize.A4)
        Using d As New Dialogs($"""{a}"" ""{b}""")
            f3.Button1.PerformClick()
        End Using
        Assert.Equal({a, b}, f3.ListBox1.Items.Cast(Of String))
        f3.ListBox1.SelectedIndex = 1
        Using d As New Dialogs(c)
            f3.Button6.PerformClick()
        End Using
        Assert.Equal({a, c, b}, f3.ListBox1.Items.Cast(Of String))
        ' Cancel inserts nothing, though the dialog chose c last time.
        Using d As New Dialogs() With {.OnOther = Sub(f) Premi(f, "Cancel")}
            f3.Button6.PerformClick()
        End Using
        Assert.Equal({a, c, b}, f3.ListBox1.Items.Cast(Of String))
        ' Drag b with the right button and drop it on the first row, as the mouse does.
        Trascina(f3.ListBox1, 2, 0)
        Assert.Equal({b, a, c}, f3.ListBox1.Items.Cast(Of String))
        f3.ListBox1.SelectedIndex = 1
        f3.Button4.PerformClick()
        Assert.Equal({b, c}, f3.ListBox1.Items.Cast(Of String))
        f3.Button7.PerformClick()
        Assert.Empty(f3.ListBox1.Items)
        Assert.False(f3.Button2.Enabled)
    End Sub

    <Fact>
    Public Sub UnisceNellOrdineDellElencoEChiudendoSvuotaLaCartella()
        Dim f3 = Unione()
        Dim ruotata = CreaPdf("ruotata", PageSize.A4)
        Dim rd As New PdfReader(ruotata)
        rd.GetPageN(1).Put(PdfName.Rotate, New PdfNumber(270))
        Dim girata = Path.Combine(Cartella, "girata.pdf")
        Using st As New PdfStamper(rd, New FileStream(girata, FileMode.Create))
        End Using
        Dim due = CreaPdf("due", PageSize.A4, PageSize.A5), orizzontale = CreaPdf("orizzontale", PageSize.A3.Rotate())
        Dim unito = Path.Combine(Cartella, "unito.pdf")
        Using d As New Dialogs($"""{girata}"" ""{due}"" ""{orizzontale}""", unito)
            f3.Button1.PerformClick()
            f3.Button2.PerformClick()
            Assert.Equal({lig(36) & vbLf & unito}, d.Messages)
        End Using
        ' Merging again and cancelling the save dialog writes nothing and says nothing.
        Using d As New Dialogs() With {.OnOther = Sub(f) Premi(f, "Cancel")}
            f3.Button2.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        Dim r As New PdfReader(unito)
        Assert.Equal({"842x595", "595x842", "420x595", "1191x842"},
                     Enumerable.Range(1, r.NumberOfPages).Select(Function(p) $"{r.GetPageSizeWithRotation(p).Width:0}x{r.GetPageSizeWithRotation(p).Height:0}"))
        ' A page shown turned by 270 degrees keeps its look: the text that stood at the top left of the upright
        ' page is at the bottom left of the turned one, as the source is viewed.
        Using pig = UglyToad.PdfPig.PdfDocument.Open(unito)
            Dim lettera = pig.GetPage(1).Letters.First(Function(l) l.Value = "r")
            Assert.True(lettera.GlyphRectangle.Left < 421 AndAlso lettera.GlyphRectangle.Bottom < 297, lettera.GlyphRectangle.ToString())
            Assert.StartsWith("due pagina 2", pig.GetPage(3).Text)
        End Using
        Assert.Equal(3, Directory.GetFiles(datamioy, "*.pdf").Length)
        f3.Button3.PerformClick()
        Assert.Empty(Directory.GetFiles(datamioy, "*.pdf"))
        Assert.False(f3.Visible)
        ' Opened again, the window's list is empty, and so are its buttons.
        f3 = Unione()
        Assert.Empty(f3.ListBox1.Items)
        Assert.False(f3.Button2.Enabled Or f3.Button6.Enabled)
    End Sub

    <Fact>
    Public Sub UnaCopiaTrascinataConCtrlEntraNellUnione()
        Dim f3 = Unione()
        Dim a = CreaPdf("a", PageSize.A4), b = CreaPdf("b", PageSize.A4)
        Using d As New Dialogs($"""{a}"" ""{b}""")
            f3.Button1.PerformClick()
        End Using
        ' With Ctrl held, dropping b on the first row puts a copy of it there.
        Trascina(f3.ListBox1, 1, 0, ctrl:=True)
        Assert.Equal({b, a, b}, f3.ListBox1.Items.Cast(Of String))
        Dim unito = Path.Combine(Cartella, "unito.pdf")
        Using d As New Dialogs(unito)
            f3.Button2.PerformClick()
            Assert.Equal({lig(36) & vbLf & unito}, d.Messages)
        End Using
        Using pig = UglyToad.PdfPig.PdfDocument.Open(unito)
            Assert.Equal({"b pagina 1", "a pagina 1", "b pagina 1"}, pig.GetPages().Select(Function(p) p.Text))
        End Using
    End Sub

    <Fact>
    Public Sub UnPdfIlleggibileOUnaDestinazioneBloccataSonoErroriNonUnioniRiuscite()
        Dim f3 = Unione()
        Dim a = CreaPdf("a", PageSize.A4), b = CreaPdf("b", PageSize.A4), guasto = Path.Combine(Cartella, "guasto.pdf")
        File.WriteAllText(guasto, "non un PDF")
        Dim unito = Path.Combine(Cartella, "unito.pdf")
        Using d As New Dialogs($"""{a}"" ""{guasto}"" ""{b}""", unito)
            f3.Button1.PerformClick()
            f3.Button2.PerformClick()
            Assert.StartsWith("Error: " & vbLf & Path.Combine(datamioy, "001.pdf") & vbTab, Assert.Single(d.Messages))
        End Using
        Assert.False(f3.Button8.Enabled)
        f3.ListBox1.SelectedIndex = 1
        f3.Button4.PerformClick()
        Using d As New Dialogs(unito)
            f3.Button2.PerformClick()
            Assert.Equal(lig(36) & vbLf & unito, d.Messages.Last())
        End Using
        Assert.True(f3.Button8.Enabled)
        ' An output that cannot be replaced is kept, and printing is off. Mono deletes a file that a viewer holds open, so
        ' the file is made immutable (chattr, as root) to stand in for that lock; without root or such a file system
        ' the lock can't be staged and the test ends here.
        Dim prima = File.ReadAllBytes(unito)
        Dim blocco = Process.Start("chattr", "+i " & unito)
        blocco.WaitForExit()
        If blocco.ExitCode <> 0 Then Return
        Try
            Using d As New Dialogs(unito)
                f3.Button2.PerformClick()
                Assert.Equal("Error: " & unito & lig(7), d.Messages.Last())
            End Using
        Finally
            Process.Start("chattr", "-i " & unito).WaitForExit()
        End Try
        Assert.False(f3.Button8.Enabled)
        Assert.Equal(prima, File.ReadAllBytes(unito))
    End Sub
End Class
