Imports UglyToad.PdfPig

''' <summary>
''' 008: the PDF capture window, printing, the other windows Form1 opens and the suite's programs
''' it starts with Shell (the stand-ins beside the program).
''' </summary>
Public Class FinestreTests

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so this runs before every test. PATH
    ''' belongs to the whole process, so the StartsWith check stops the program folder from being
    ''' added again once an earlier instance has put it first.
    ''' </summary>
    Public Sub New()
        ' As the program's start does: Shell finds the suite's programs in the program's folder.
        Dim cartellaProgramma = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
        Dim percorsi = Environment.GetEnvironmentVariable("PATH")
        ' The colon is the PATH separator on Unix-like systems. The program folder goes in front,
        ' so its programs are found before any others with the same names.
        If Not percorsi.StartsWith(cartellaProgramma) Then Environment.SetEnvironmentVariable("PATH", cartellaProgramma & ":" & percorsi)
    End Sub

    ''' <summary>A PDF holding two images, one a page: Immagine's w x 6, then a 4 x 10 one.</summary>
    Private Function Pdf(nome As String, Optional w As Integer = 8) As String
        ' The PDF goes into the tests' folder. The name chosen here also names the images
        ' extracted from it, for example "due immagini_1.jpeg".
        Dim percorso = Path.Combine(Cartella, nome)
        Dim documento As New iTextSharp.text.Document()
        ' The writer ties the document to the new file. Closing the document at the end finishes
        ' the PDF, so the path returned names a complete file.
        iTextSharp.text.pdf.PdfWriter.GetInstance(documento, New FileStream(percorso, FileMode.Create))
        documento.Open()
        ' The first page's image is w x 6, 8 x 6 by default. Tests pass w = 5 so that a second
        ' PDF's first image can be told from the first PDF's.
        documento.Add(iTextSharp.text.Image.GetInstance(Immagine("pagina1.png", w)))
        ' NewPage puts the second image, 4 x 10, on its own page, so each page carries one image.
        documento.NewPage()
        documento.Add(iTextSharp.text.Image.GetInstance(Immagine("pagina2.png", 4, 10)))
        documento.Close()
        Return percorso
    End Function

    ''' <summary>The capture window shown, with a PDF opened through its toolbar.</summary>
    Private Function Cattura(nome As String) As cattura_pdf
        ' The main program is started first, and only then is the capture window taken from its
        ' default instance.
        Avvia()
        Dim c = DefaultForm(Of cattura_pdf)()
        c.Show()
        ' The PDF's path answers the open dialog that ToolStripButton1 shows. The answering stops
        ' when the Using block ends.
        Using New Dialogs(Pdf(nome))
            Clic(c, "ToolStripButton1")
        End Using
        Return c
    End Function

    ''' <summary>Pumps Form1's messages until the program it started has run (Form1 disabled) and ended (enabled).</summary>
    Private Function AttendiProgramma(f As Form1) As Boolean
        ' disabilitato stays True once Form1 has been seen disabled. So success needs disabled and
        ' then enabled again, not just a form that was enabled from the start.
        Dim disabilitato = False
        ' 400 rounds of 50 ms give the program about 20 seconds. DoEvents lets Form1 handle the
        ' messages that disable it and enable it again.
        For i = 1 To 400
            Application.DoEvents()
            Threading.Thread.Sleep(50)
            disabilitato = disabilitato OrElse Not f.Enabled
            If disabilitato AndAlso f.Enabled Then Return True
        Next
        ' False means the disable-then-enable pair was not seen in time. Callers assert against
        ' that.
        Return False
    End Function

    <Fact>
    Public Sub CaptureSavesEveryImageListsThemShowsTheFirstAndBrowses()
        Dim c = Cattura("due immagini.pdf")
        ' "datima", read with no instance, serves as a folder prefix: file names are appended to
        ' it directly, with no separator added.
        Dim lavoro As String = Campo(Nothing, "datima")
        Dim elenco As ToolStripComboBox = Campo(c, "ToolStripComboBox1")
        ' Extracted images take the PDF's name plus _1, _2 in page order, and are saved as JPEG.
        Assert.Equal({"due immagini_1.jpeg", "due immagini_2.jpeg"}, elenco.Items.Cast(Of String))
        ' The second page's image keeps its own 4 x 10 size, read back from the file on disk.
        Assert.Equal(New Size(4, 10), Image.FromFile(lavoro & "due immagini_2.jpeg").Size)
        Dim pb As PictureBox = Campo(c, "PictureBox1")
        ' Right after extraction the window already shows the first image, at 8 x 6.
        Assert.Equal(New Size(8, 6), pb.Image.Size)
        Assert.Equal(Color.Red.ToArgb(), Argb(pb.Image, 1, 3))
        ' Progress as a percentage of Maximum, using integer division, must be exactly 100, which
        ' means the bar is full.
        Assert.Equal(100, Campo(c, "ToolStripProgressBar1").Value * 100 \ Campo(c, "ToolStripProgressBar1").Maximum)

        ' A second PDF in the same window: its own list, its first image shown at once, then browsed.
        Using New Dialogs(Pdf("seconda.pdf", 5))
            Clic(c, "PDFToolStripMenuItem")
        End Using
        ' The list is replaced, not added to: only the second PDF's two names remain.
        Assert.Equal({"seconda_1.jpeg", "seconda_2.jpeg"}, elenco.Items.Cast(Of String))
        ' The 5 x 6 size tells the new first image apart from the earlier 8 x 6 one.
        Assert.Equal(New Size(5, 6), pb.Image.Size)
        ' Choosing the second entry loads that image, 4 x 10, into the picture box.
        elenco.SelectedIndex = 1
        Assert.Equal(New Size(4, 10), pb.Image.Size)
        Assert.Equal("[Immagine] ..2", Campo(c, "Label3").Text)

        ' This item opens an image file chosen in a dialog. Here it is the first PDF's extracted
        ' image, still on disk from before.
        Using New Dialogs(lavoro & "due immagini_1.jpeg")
            Clic(c, "RTFToolStripMenuItem")
        End Using
        Assert.Equal(New Size(8, 6), pb.Image.Size)

        ' Exit with the box unticked keeps the extracted images.
        Clic(c, "ExitToolStripMenuItem")
        Assert.False(c.Visible)
        Assert.True(File.Exists(lavoro & "due immagini_1.jpeg"))
        c.Dispose()
    End Sub

    <Fact>
    Public Sub CaptureSavesAsBmpJpegPngCopiesAndRotates()
        Dim c = Cattura("salva.pdf")
        Dim pb As PictureBox = Campo(c, "PictureBox1")
        ' Each case pairs a FilterIndex (1, 2 or 3) with an output name and the two leading bytes
        ' that file format starts with.
        For Each caso In {(1, "c.bmp", New Byte() {&H42, &H4D}), (2, "c.jpeg", New Byte() {&HFF, &HD8}), (3, "c.png", New Byte() {&H89, &H50})}
            Dim uscita = Path.Combine(Cartella, caso.Item2)
            Campo(c, "SaveFileDialog1").FilterIndex = caso.Item1
            Using New Dialogs(uscita)
                Clic(c, "ToolStripButton3")
            End Using
            ' Only the first two bytes are compared. That checks the format chosen by the filter
            ' without depending on the encoder's other bytes.
            Assert.Equal(caso.Item3, File.ReadAllBytes(uscita).Take(2))
        Next
        ' A save that fails (into a folder that is not there) is said so.
        Using d As New Dialogs(Path.Combine(Cartella, "manca", "c.png"))
            Clic(c, "ToolStripButton3")
            Assert.StartsWith("Error: ", d.Messages.Single())
        End Using

        ' Mono gives back no image from its own clipboard: the copy is seen there, and in the window's copy preview;
        ' Form1, polling the clipboard, has then no image to paste and keeps its paste items disabled.
        Clipboard.Clear()
        ' The pause lets Form1's clipboard polling run against the empty clipboard before the copy
        ' is made.
        Attendi(1000)
        Using d As New Dialogs()
            Clic(c, "CopiaImmagineToolStripMenuItem")
            ' The copy shows exactly one message.
            Assert.Equal({Lig(227)}, d.Messages)
        End Using
        Assert.True(Clipboard.ContainsImage())
        Attendi(1000)
        Assert.False(Campo(Avvia(), "Incolla").Enabled)
        Assert.Equal(New Size(8, 6), Campo(c, "PictureBox2").Image.Size)
        ' Copying also writes the image as salva_1.png into the extraction folder, beside the
        ' JPEGs.
        Assert.True(File.Exists(Campo(Nothing, "datima") & "salva_1.png"))

        ' Turned half round, then a quarter clockwise and back: no mirror.
        Clic(c, "ToolStripStatusLabel1")
        Assert.Equal(255, CType(pb.Image, Bitmap).GetPixel(2, 5).G)
        Assert.Equal(Color.Blue.ToArgb(), Argb(pb.Image, 1, 3))
        ' A quarter turn clockwise sends (x, y) of the 8 x 6 image to (5 - y, x) of a 6 x 8 one.
        ' So (0, 1) and (3, 6) now hold the pixels that were at (1, 5) and (6, 2); a mirrored turn
        ' would put other pixels there.
        Clic(c, "ToolStripDropDownButton1")
        Assert.Equal(New Size(6, 8), pb.Image.Size)
        Assert.Equal({255, 255}, {CType(pb.Image, Bitmap).GetPixel(0, 1).G, CType(pb.Image, Bitmap).GetPixel(3, 6).R})
        Clic(c, "ToolStripDropDownButton2")
        ' Turning back gives the 8 x 6 size and the blue at (1, 3) seen after the half turn.
        Assert.Equal(New Size(8, 6), pb.Image.Size)
        Assert.Equal(Color.Blue.ToArgb(), Argb(pb.Image, 1, 3))
        c.Dispose()
    End Sub

    <Fact>
    Public Sub CaptureFromTheMenuExitEmptiesTheWorkFolderWhenTicked()
        Dim f = Avvia()
        Dim fatto = False
        Using d As New Dialogs(Pdf("esci.pdf"))
            ' OnOther is called with the windows that appear while the Using block is open. fatto
            ' makes it act on the capture window once only.
            d.OnOther = Sub(w)
                            If TypeOf w IsNot cattura_pdf OrElse fatto Then Return
                            fatto = True
                            ' After this tick, so that the next ones answer the PDF's open dialog.
                            w.BeginInvoke(New Action(Sub()
                                                         Clic(w, "PDFToolStripMenuItem")
                                                         ' The box is ticked before ToolStripButton6 is
                                                         ' clicked, so that exit empties the work folder.
                                                         Campo(w, "CheckBox1").Checked = True
                                                         Clic(w, "ToolStripButton6")
                                                     End Sub))
                        End Sub
            Clic(f, "catturapdf")
        End Using
        Assert.True(fatto)
        ' With the box ticked, the extraction folder itself is gone, not just the files in it.
        Assert.False(Directory.Exists(Campo(Nothing, "datima")))
        ' Its pictures went with the files (erasefile): the next test starts with a new window.
        DefaultForm(Of cattura_pdf)().Dispose()
    End Sub

    <Fact>
    Public Sub PrintWindowListsThePdfPrinterAndMakesItTheUsersDefault()
        ' An image is opened in Form1 first, so the print button has something to print.
        Dim f = ApriFile(Immagine("stampa.png"))
        Dim stampanti As String() = Nothing
        Using d As New Dialogs()
            d.OnOther = Sub(w)
                            ' The printer list is read the first time the print window appears.
                            ' Once stampanti is set, later calls return at once.
                            If TypeOf w IsNot stampa OrElse stampanti IsNot Nothing Then Return
                            stampanti = CType(Campo(w, "lista_stampanti"), ComboBox).Items.Cast(Of String).ToArray()
                            Clic(w, "Button1")
                        End Sub
            Clic(f, "ToolStripButton5")
        End Using
        Assert.Contains("PDF", stampanti)
        ' CUPS keeps a user's default printer as a "Default <name>" line in ~/.cups/lpoptions. The
        ' window wrote the PDF printer there.
        Assert.Equal("Default PDF", File.ReadLines(Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".cups", "lpoptions")).First())
    End Sub

    ''' <summary>cups-pdf writes into the PDF folder of the account's home (from /etc/passwd).</summary>
    <Fact>
    Public Sub PreviewPrintIntoTheMarginsAndPageSetup()
        Dim f = ApriFile(Immagine("grande.png", 800, 400))
        Dim s = DefaultForm(Of stampa)()
        s.Show()
        Dim pagine = 0
        ' The handler counts PrintPage events of the window's own PrintDocument, during both the
        ' preview and the real print.
        AddHandler CType(Campo(s, "documento"), Printing.PrintDocument).PrintPage, Sub() pagine += 1
        ' Closed once the preview has drawn its page (as a user looks at it first), or after five seconds.
        Dim attese = 0
        Using New Dialogs() With {.OnOther = Sub(w)
                                                 attese += 1
                                                 If pagine > 0 OrElse attese > 100 Then w.Close()
                                             End Sub}
            Clic(s, "btnAnteprima")
        End Using
        ' Exactly one page: the 800 x 400 image is printed on a single page.
        Assert.Equal(1, pagine)

        ' Field 5 of the user's /etc/passwd line is the home directory. cups-pdf writes into its
        ' PDF folder.
        Dim cartellaPdf = Path.Combine(File.ReadAllLines("/etc/passwd").Select(Function(l) l.Split(":"c)).First(Function(c) c(0) = Environment.UserName)(5), "PDF")
        ' The cut-off is one second before now, so a file written the moment printing starts still
        ' counts as new.
        Dim prima = Now.AddSeconds(-1)
        Clic(s, "btnStampa")
        Dim riquadro As UglyToad.PdfPig.Core.PdfRectangle? = Nothing, larghezza As Double
        For i = 1 To 60
            Threading.Thread.Sleep(1000)
            ' Only PDFs written since the print are examined. A missing folder yields an empty
            ' array, and the loop tries again a second later.
            For Each stampato In If(Directory.Exists(cartellaPdf), New DirectoryInfo(cartellaPdf).GetFiles("*.pdf"), {}).Where(Function(x) x.LastWriteTime > prima)
                ' A PDF still being written can fail to open. The error is ignored and the file is
                ' read again on the next round.
                Try
                    Using pig = PdfDocument.Open(stampato.FullName)
                        Dim img = pig.GetPage(1).GetImages().Single()
                        ' A width of 800 samples marks the printed image. The page width is kept
                        ' for the margin checks.
                        If img.WidthInSamples = 800 Then riquadro = img.Bounds : larghezza = pig.GetPage(1).Width
                    End Using
                Catch
                End Try
            Next
            If riquadro IsNot Nothing Then Exit For
        Next
        ' One inch of margin each side; the image keeps its proportions.
        Assert.Equal(72, riquadro.Value.Left, 1.0)
        ' Width equals page width minus 144 points, one inch on each side, within one point.
        Assert.Equal(larghezza - 144, riquadro.Value.Width, 1.0)
        ' The 800 x 400 image is twice as wide as high, so its height is half its width.
        Assert.Equal(riquadro.Value.Width / 2, riquadro.Value.Height, 1.0)

        Using New Dialogs() With {.OnOther = Sub(w)
                                                 Premi(w, "Landscape")
                                                 Premi(w, "OK")
                                             End Sub}
            ' Button2 opens the page setup dialog. OnOther answers it by pressing Landscape and
            ' then OK.
            Clic(s, "Button2")
        End Using
        ' The choice is kept in the document's default page settings, which later prints use.
        Assert.True(CType(Campo(s, "documento"), Printing.PrintDocument).DefaultPageSettings.Landscape)
        s.Dispose()
    End Sub

    <Fact>
    Public Sub AboutWebcamAndHtmlAlbumOpenFromTheirItemsAndClose()
        Dim f = Avvia()
        ' Each case pairs the item clicked in Form1 with the button that closes the window it
        ' opens.
        For Each caso In {("Infoprog", "OKButton"), ("WebcameraToolStripMenuItem", "Chiudi"), ("ToolStripButton7", "Chiudi"), ("ToolStripMenuItem2", "Chiudi")}
            Dim visto As Form = Nothing, testi As String = Nothing
            Using New Dialogs() With {.OnOther = Sub(w)
                                                     If visto IsNot Nothing Then Return
                                                     visto = w
                                                     ' The texts of the controls that are not buttons, in
                                                     ' reverse order of the Controls collection, are
                                                     ' joined with "|". For the About box this gives
                                                     ' title, version, company and description, in that
                                                     ' order.
                                                     testi = String.Join("|", w.Controls.Cast(Of Control).Where(Function(x) TypeOf x IsNot Button).Select(Function(x) x.Text).Reverse())
                                                     Clic(w, caso.Item2)
                                                 End Sub}
                Clic(f, caso.Item1)
            End Using
            ' The closing button left the window not visible.
            Assert.False(visto.Visible)
            Select Case caso.Item1
                Case "Infoprog"
                    Assert.Equal("About Image TorsaLor", visto.Text)
                    ' The information of the assembly that runs (the program; here the test runner).
                    Dim info As New ApplicationServices.AssemblyInfo(Reflection.Assembly.GetEntryAssembly())
                    Assert.Equal(String.Join("|", info.Title, info.Version, info.CompanyName, info.Description), testi)
                Case "ToolStripMenuItem2"
                    Assert.Equal(Lig(4), visto.Text)
                Case Else
                    Assert.Contains("webcam", testi)
            End Select
        Next
    End Sub

    <Fact>
    Public Sub ImportThroughTheImporterOpensTheImage()
        Dim f = Avvia()
        Dim icona = Path.Combine(Cartella, "icona.ico")
        ' A 12 x 9 image is saved as an .ico file through an icon handle. This is what the
        ' importer is asked to open.
        Using bmp As New Bitmap(Immagine("icona.png", 12, 9)), fs = File.Create(icona)
            Icon.FromHandle(bmp.GetHicon()).Save(fs)
        End Using
        ' WaitFor is given a condition that holds once Image_Import.exe is no longer running.
        Using d As New Dialogs(icona) With {.WaitFor = Function() Not InCorso("Image_Import.exe")}
            Clic(f, "IMPORTA")
            Assert.Contains(Lig(306), d.Messages)
            Assert.DoesNotContain(d.Messages, Function(m) m.StartsWith("Error"))
        End Using
        Dim pb As PictureBox = Campo(f, "PictureBox1")
        Assert.Equal(New Size(12, 9), pb.Image.Size)
        ' The bottom-right pixel, (11, 8), is checked, so the image came through at its full size.
        Assert.Equal(Color.Blue.ToArgb(), Argb(pb.Image, 11, 8))
    End Sub

    <Fact>
    Public Sub SaveInOtherFormatsThroughTheSaver()
        Dim f = ApriFile(Immagine("altri.png", 10, 7))
        Dim uscita = Path.Combine(Cartella, "altri.ico")
        ' As with the importer, the condition waits for Image_Import.exe's sibling,
        ' Image_Save.exe, to stop running.
        Using d As New Dialogs(uscita) With {.WaitFor = Function() Not InCorso("Image_Save.exe")}
            Clic(f, "ToolStripMenuItem5")
            Assert.Equal({Lig(307)}, d.Messages)
        End Using
        Using icona As New Icon(uscita)
            Assert.Equal(New Size(10, 7), icona.Size)
            ' The icon keeps the 10 x 7 size and the red pixel at (1, 3).
            Assert.Equal(Color.Red.ToArgb(), Argb(icona.ToBitmap(), 1, 3))
        End Using
        ' No xxx.bmp is left in the "passaggi" folder once the save is done.
        Assert.False(File.Exists(Campo(Nothing, "passaggi") & "xxx.bmp"))
    End Sub

    <Fact>
    Public Sub ExportToPdfWaitsForThePdfMaker()
        Dim f = ApriFile(Immagine("esporta.png", 30, 20))
        ' The export starts the PDF maker, and AttendiProgramma waits until it has run and ended.
        Clic(f, "ToolStripMenuItem8")
        Assert.True(AttendiProgramma(f))
        ' The exported file is read from the user's documents folder.
        Using pig = PdfDocument.Open(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "PDF TorsaLor.pdf"))
            Assert.Equal(30, pig.GetPage(1).GetImages().Single().WidthInSamples)
        End Using
        ' No PDF.png is left in the "datato" folder after the export.
        Assert.False(File.Exists(Campo(Nothing, "datato") & "PDF.png"))
    End Sub

    <Fact>
    Public Sub ScannerAndCadDisableTheWindowWhileTheyRun()
        Dim f = Avvia()
        ' Each item starts an external program. Form1 must be disabled while it runs and enabled
        ' again afterwards.
        For Each voce In {"ScannerToolStripMenuItem", "ToolStripButton8"}
            Clic(f, voce)
            Assert.True(AttendiProgramma(f), voce)
        Next
    End Sub
End Class
