''' <summary>
''' 008's main window: the image routines and the BMP format dialog, each driven through Form1's
''' menus, toolbar and panels on a small image the test makes, checking pixels of the result.
''' </summary>
Public Class EffettiTests
    Private Shared ReadOnly Arancio As Color = Color.FromArgb(200, 100, 50), Grigio As Color = Color.FromArgb(100, 100, 100)

    Private Shared Function Img(f As Form1) As Image
        Return Campo(f, "PictureBox1").Image
    End Function

    ''' <summary>Under Mono, libgdiplus can draw into neither 16 nor 64 bits per pixel: those two choices report the error.</summary>
    <Fact>
    Public Sub SaveAsBmpWithEachChoiceOfFormatImage()
        Dim f = ApriFile(Immagine("bmp.png"))
        For Each caso In {(0, 0S, "OutOfMemory"), (1, 24S, ""), (2, 32S, ""), (3, 0S, "NotImplemented")}
            Dim uscita = Path.Combine(Cartella, $"f{caso.Item1}.bmp")
            Campo(f, "SalvaImmagine").FilterIndex = 1
            Using d As New Dialogs(uscita)
                d.OnOther = Sub(finestra)
                                Assert.Equal({16, 24, 32, 64}.Select(Function(n) n & " " & Lig(156)), {0, 1, 2, 3}.Select(Function(i) CStr(Campo(finestra, "Formato" & i).Text)))
                                Campo(finestra, "Formato" & caso.Item1).Checked = True
                                Clic(finestra, "OK_Button")
                            End Sub
                Clic(f, "SalvaToolStripMenuItem")
                If caso.Item2 = 0 Then
                    Assert.StartsWith(Lig(78) & "..Save bmp" & vbLf, d.Messages(0))
                    Assert.EndsWith($"[GDI+ status: {caso.Item3}]", d.Messages(0))
                End If
            End Using
            Assert.Equal(caso.Item1, Campo(Nothing, "F_format"))
            If caso.Item2 = 0 Then Continue For
            Assert.Equal(caso.Item2, BitConverter.ToInt16(File.ReadAllBytes(uscita), 28))
            Assert.Equal(Color.Blue.ToArgb(), Argb(New Bitmap(uscita), 6, 3))
        Next
    End Sub

    <Fact>
    Public Sub GreyNegativeSepiaFreezerBrighterDarkerContrast()
        For Each caso In {("GrigioToolStripMenuItem1", Color.FromArgb(124, 124, 124)), ("NegativoToolStripMenuItem", Color.FromArgb(55, 155, 205)),
                          ("SeppiaToolStripMenuItem1", Color.FromArgb(165, 147, 114)), ("FreezerToolStripMenuItem1", Color.FromArgb(75, 225, 255)),
                          ("ToolStripButton29", Color.FromArgb(204, 104, 54)), ("ScuroToolStripMenuItem", Color.FromArgb(196, 96, 46)),
                          ("ContrastoToolStripMenuItem", Color.FromArgb(201, 100, 49))}
            Dim f = ApriFile(Dipinta("effetti.png", Arancio, Grigio))
            Clic(f, caso.Item1)
            Simile(caso.Item2, Img(f), 1, 1)
            Assert.Equal(CStr(Campo(f, caso.Item1).Text), Campo(f, "CronologiaAnnullamentiToolStripMenuItem").DropDownItems(1).Text)
        Next
    End Sub

    <Fact>
    Public Sub FourColourFilters()
        For Each caso In {("BlueToolStripMenuItem", Color.FromArgb(0, 0, 50)), ("RedToolStripMenuItem", Color.FromArgb(200, 0, 0)),
                          ("YellowToolStripMenuItem", Color.FromArgb(200, 100, 0)), ("YellowToolStripMenuItem1", Color.FromArgb(200, 75, 0))}
            Dim f = ApriFile(Dipinta("filtri.png", Arancio, Grigio))
            Clic(f, caso.Item1)
            Simile(caso.Item2, Img(f), 1, 1)
        Next
    End Sub

    ''' <summary>Blur averages the 3 x 3 neighbours; sharpen moves a pixel away from its right neighbour by a tenth.</summary>
    <Fact>
    Public Sub BlurAndSharpen()
        Dim f = ApriFile(Immagine("sfoca.png"))
        Clic(f, "BlurToolStripMenuItem1")
        Simile(Color.FromArgb(170, 0, 85), Img(f), 3, 3)
        f = ApriFile(Dipinta("nitido.png", Arancio, Grigio))
        Clic(f, "SToolStripMenuItem")
        Simile(Color.FromArgb(210, 100, 45), Img(f), 3, 3)
        Simile(Grigio, Img(f), 7, 3)
    End Sub

    ''' <summary>The colour panel's sliders multiply each channel: the preview, then the same on the picture.</summary>
    <Fact>
    Public Sub ColourPanelPreviewAndApply()
        Dim f = ApriFile(Dipinta("pannello.png", Arancio, Grigio))
        Clic(f, "OpzioniColoriToolStripMenuItem")
        Assert.True(Campo(f, "GroupBox2").Visible)
        Scorri(Campo(f, "TrackBar1"), 0)
        Scorri(Campo(f, "TrackBar2"), 2)
        Simile(Color.FromArgb(0, 200, 50), Campo(f, "PictureBox3").Image, 1, 1)
        Simile(Arancio, Img(f), 1, 1)
        Clic(f, "Button2")
        Simile(Color.FromArgb(0, 200, 50), Img(f), 1, 1)
        Simile(Color.FromArgb(0, 200, 100), Img(f), 6, 1)
        Assert.False(Campo(f, "GroupBox2").Visible)
    End Sub

    ''' <summary>Colourise multiplies each channel by the tool panel's colour (picked here with a right click).</summary>
    <Fact>
    Public Sub ColouriseAndColourToTransparent()
        Dim f = ApriFile(Immagine("colora.png"))
        ClicImmagine(f, 1, 3, MouseButtons.Right)
        Clic(f, "ColoraImmagineToolStripMenuItem")
        Assert.Equal(Color.Red.ToArgb(), Argb(Img(f), 1, 3))
        Assert.Equal(Color.Black.ToArgb(), Argb(Img(f), 6, 3))

        ' From the toolbar and the tool panel, after a mirror (from then on Grafica draws on the shown image) or not.
        For Each caso In {("ToolStripButton23", True), ("Button9", True), ("ToolStripButton23", False), ("Button9", False)}
            f = ApriFile(Immagine("trasparente.png"))
            If caso.Item2 Then Clic(f, "OrizzontaleToolStripMenuItem")
            ClicImmagine(f, 6, 3, MouseButtons.Right)
            Clic(f, caso.Item1)
            Assert.Equal(0, Argb(Img(f), 6, 3))
            Assert.Equal(If(caso.Item2, Color.Blue, Color.Red).ToArgb(), Argb(Img(f), 1, 3))
        Next
    End Sub

    ''' <summary>Opacity on the whole image, on a selection, and on "select all" after a selection elsewhere.</summary>
    <Fact>
    Public Sub OpacityOnTheWholeImageAndOnASelection()
        Dim f = ApriFile(Immagine("opaco.png"))
        Clic(f, "ToolStripButton20")
        Scorri(Campo(f, "TrackBar5"), 100)
        Assert.Equal(100, CType(Campo(f, "PictureBox4").Image, Bitmap).GetPixel(0, 0).A)
        Clic(f, "Button7")
        Simile(Color.FromArgb(100, Color.Blue), Img(f), 6, 3)
        Assert.Equal(100, CType(Img(f), Bitmap).GetPixel(0, 0).A)

        f = ApriFile(Immagine("opaco.png"))
        Seleziona(f, "Rettangolo_s", 1, 1, 4, 3)
        Clic(f, "ToolStripMenuItem3")
        Scorri(Campo(f, "TrackBar5"), 50)
        Clic(f, "Button7")
        Assert.Equal(50, CType(Img(f), Bitmap).GetPixel(3, 2).A)
        Assert.Equal(255, CType(Img(f), Bitmap).GetPixel(4, 3).A)

        f = ApriFile(Immagine("opaco.png"))
        Seleziona(f, "Rettangolo_s", 5, 4, 7, 5)
        Clic(f, "Tutto_s")
        Clic(f, "ToolStripMenuItem3")
        Clic(f, "Button7")
        Assert.Equal(50, CType(Img(f), Bitmap).GetPixel(0, 0).A)
    End Sub

    ''' <summary>
    ''' Copy all, copy a selection, paste it as the new image, each a second later (the clipboard polled meanwhile, which
    ''' under Mono gives no image back); cut fills the selection with white.
    ''' </summary>
    <Fact>
    Public Sub CopyPasteAsNewImageAndCut()
        Dim f = ApriFile(Immagine("copia.png"))
        Clic(f, "Copia")
        Attendi(1000)
        Assert.Equal(Color.Blue.ToArgb(), Argb(Campo(f, "clipo").Image, 6, 3))
        Assert.Equal(Color.Blue.ToArgb(), Argb(Campo(f, "PictureBox2").Image, 6, 3))

        Seleziona(f, "Rettangolo_s", 3, 2, 6, 4)
        Clic(f, "ToolStripButton13")
        Attendi(1000)
        Clic(f, "Immagine_i")
        Assert.Equal(New Size(3, 2), Img(f).Size)
        Assert.Equal({Color.Red.ToArgb(), Color.Blue.ToArgb()}, {Argb(Img(f), 0, 1), Argb(Img(f), 2, 1)})

        f = ApriFile(Immagine("taglia.png"))
        Seleziona(f, "Rettangolo_s", 1, 1, 3, 3)
        Clic(f, "Taglia")
        Assert.Equal(Color.White.ToArgb(), Argb(Img(f), 2, 2))
        Assert.Equal(Color.Red.ToArgb(), Argb(Img(f), 3, 3))
    End Sub

    ''' <summary>
    ''' Paste into a selection: the clipboard image (4 x 2 red) is fitted to the 4 x 4 selection, keeping its ratio or
    ''' not, and merged 30% transparent; with the opacity box its alpha first takes the opacity slider's value.
    ''' </summary>
    <Fact>
    Public Sub PasteIntoASelectionWithKeepRatioAndOpacity()
        Dim f = ApriFile(Dipinta("rosso.png", Color.Red, Color.Red))
        Seleziona(f, "Rettangolo_s", 0, 0, 4, 2)
        Clic(f, "Copia")
        Attendi(1000)
        For Each caso In {(True, False, 77), (False, False, 77), (False, True, 185)}
            f = ApriFile(Dipinta("bianco.png", Color.White, Color.White))
            If Campo(f, "CheckBox2").Checked <> caso.Item1 Then Campo(f, "CheckBox2").Checked = caso.Item1
            Campo(f, "CheckBox1").Checked = caso.Item2
            Scorri(Campo(f, "TrackBar6"), 100)
            Seleziona(f, "Rettangolo_s", 2, 2, 6, 6)
            Using New Dialogs()
                Clic(f, "ToolStripMenuItem1")
            End Using
            Simile(Color.FromArgb(255, caso.Item3, caso.Item3), Img(f), 3, 3)
            Simile(If(caso.Item1, Color.White, Color.FromArgb(255, caso.Item3, caso.Item3)), Img(f), 3, 4)
            Assert.Equal(Color.White.ToArgb(), Argb(Img(f), 1, 3))
        Next
        Campo(f, "CheckBox1").Checked = False
        Campo(f, "CheckBox2").Checked = True
    End Sub

    ''' <summary>Crop to the selection, or keep the size and whiten all but the selection.</summary>
    <Fact>
    Public Sub CropWithAndWithoutMargins()
        Dim f = ApriFile(Immagine("ritaglia.png"))
        Seleziona(f, "Rettangolo_s", 4, 2, 7, 5)
        Clic(f, "SenzaMarginiToolStripMenuItem")
        Assert.Equal(New Size(3, 3), Img(f).Size)
        Assert.Equal(Color.Blue.ToArgb(), Argb(Img(f), 0, 0))

        f = ApriFile(Immagine("margini.png"))
        Seleziona(f, "Rettangolo_s", 2, 2, 6, 5)
        Clic(f, "ConMarginiToolStripMenuItem")
        Assert.Equal(New Size(8, 6), Img(f).Size)
        Assert.Equal({Color.White, Color.Red, Color.Blue, Color.White, Color.White}.Select(Function(c) c.ToArgb()),
                     {Argb(Img(f), 0, 0), Argb(Img(f), 3, 3), Argb(Img(f), 5, 4), Argb(Img(f), 6, 3), Argb(Img(f), 7, 5)})
    End Sub

    ''' <summary>Fill the selection's shape, and fill outside a rectangle and outside an ellipse, with the picked colour.</summary>
    <Fact>
    Public Sub FillTheSelectionAndOutsideIt()
        Dim f = ApriFile(Immagine("forma.png"))
        ClicImmagine(f, 0, 0, MouseButtons.Right)
        Seleziona(f, "Rettangolo_s", 1, 2, 5, 5)
        Clic(f, "forma")
        Assert.Equal({Color.Lime, Color.Lime, Color.Blue}.Select(Function(c) c.ToArgb()), {Argb(Img(f), 1, 2), Argb(Img(f), 4, 4), Argb(Img(f), 5, 4)})

        f = ApriFile(Immagine("fuori.png"))
        ClicImmagine(f, 0, 0, MouseButtons.Right)
        Seleziona(f, "Rettangolo_s", 1, 2, 5, 5)
        Clic(f, "ToolStripMenuItem9")
        Assert.Equal({Color.Lime, Color.Red, Color.Blue, Color.Lime}.Select(Function(c) c.ToArgb()), {Argb(Img(f), 0, 3), Argb(Img(f), 1, 2), Argb(Img(f), 4, 4), Argb(Img(f), 5, 4)})

        f = ApriFile(Immagine("ellisse.png", 20, 20))
        ClicImmagine(f, 0, 0, MouseButtons.Right)
        Seleziona(f, "Cerchio_s", 2, 2, 18, 18)
        Clic(f, "ToolStripMenuItem9")
        Assert.Equal({Color.Lime, Color.Lime, Color.Red, Color.Blue}.Select(Function(c) c.ToArgb()), {Argb(Img(f), 3, 3), Argb(Img(f), 19, 10), Argb(Img(f), 5, 10), Argb(Img(f), 15, 10)})
    End Sub

    ''' <summary>Text in the font chosen in the font dialog and the tool panel's colour, on the selection's bottom edge.</summary>
    <Fact>
    Public Sub TextAtTheSelectionInTheChosenFontAndColour()
        Dim f = ApriFile(Dipinta("testo.png", Color.White, Color.White, 80, 50))
        For Each c In {("r", 0), ("v", 0), ("b", 255), ("a", 255)}
            Scorri(Campo(f, c.Item1), c.Item2)
        Next
        Seleziona(f, "Rettangolo_s", 2, 2, 70, 45)
        Clic(f, "FontToolStripMenuItem")
        Dim carattere As New Font(FontFamily.GenericSansSerif, 18, FontStyle.Bold)
        Campo(f, "SelezionaCarattere").Font = carattere
        Using d As New Dialogs()
            d.OnOther = Sub(finestra) finestra.AcceptButton.PerformClick()
            Clic(f, "Button10")
        End Using
        Assert.Equal(carattere.ToString(), Campo(f, "tipocarattere").Text)
        Campo(f, "TextBox3").Text = "MM"
        Clic(f, "Scrivi")
        Dim blu = From x In Enumerable.Range(0, 80), y In Enumerable.Range(0, 50) Where Argb(Img(f), x, y) = Color.Blue.ToArgb() Select y
        Assert.True(blu.Count() > 20)
        Assert.True(blu.Min() >= 45 - carattere.Height AndAlso blu.Max() <= 45 AndAlso blu.Max() - blu.Min() >= 10)
        Assert.False(Campo(Nothing, "sel"))
    End Sub

    ''' <summary>Resize keeping the ratio (one side typed), without it, and clamped to at least 16 (4000 x 4000 slows the next tests under Mono).</summary>
    <Fact>
    Public Sub ResizeWithAndWithoutKeepingTheRatio()
        Dim f = ApriFile(Immagine("dimensioni.png"))
        For Each caso In {(True, "40", " 6", New Size(40, 30)), (False, "20", "30", New Size(20, 30)), (False, "8", "300", New Size(16, 300))}
            If Campo(f, "deforma").Checked <> caso.Item1 Then Campo(f, "deforma").Checked = caso.Item1
            Clic(f, "RidimensioneToolStripMenuItem")
            Campo(f, "TextBox1").Text = caso.Item2
            Campo(f, "TextBox2").Text = caso.Item3
            Using d As New Dialogs()
                d.Answers.Enqueue(DialogResult.Yes)
                Clic(f, "Button1")
            End Using
            Assert.Equal(caso.Item4, Img(f).Size)
            Assert.Equal(Color.Blue.ToArgb(), Argb(Img(f), caso.Item4.Width * 3 \ 4, caso.Item4.Height * 3 \ 4))
        Next
        Campo(f, "deforma").Checked = True
    End Sub

    ''' <summary>
    ''' Rotate 90 turns clockwise, 270 and -90 counterclockwise, 180 (menu and toolbar) half round, with no mirror;
    ''' the mirrors flip top to bottom and left to right; the mirror is recorded in the history.
    ''' </summary>
    <Fact>
    Public Sub RotateAndMirror()
        For Each caso In {("Ruota90ToolStripMenuItem", "RRG/RRG/BBG/BBG"), ("RuoToolStripMenuItem", "GBB/GBB/GRR/GRR"), ("rotate90", "GBB/GBB/GRR/GRR"),
                          ("Ruota180ToolStripMenuItem", "BBRR/BBRR/GGGG"), ("Ruota180ToolStripMenuItem1", "BBRR/BBRR/GGGG"), ("VerticaleToolStripMenuItem", "RRBB/RRBB/GGGG"), ("OrizzontaleToolStripMenuItem", "GGGG/BBRR/BBRR")}
            Dim f = ApriFile(Immagine("ruota.png", 4, 3))
            Clic(f, caso.Item1)
            Dim righe = From y In Enumerable.Range(0, Img(f).Height) Select String.Concat(From x In Enumerable.Range(0, Img(f).Width) Select "RGB"(Array.IndexOf({Color.Red, Color.Lime, Color.Blue}.Select(Function(c) c.ToArgb()).ToArray(), Argb(Img(f), x, y))))
            Assert.Equal(caso.Item2, String.Join("/", righe))
        Next
        Dim storia = Campo(DefaultForm(Of Form1)(), "CronologiaAnnullamentiToolStripMenuItem").DropDownItems
        Assert.Equal(CStr(Campo(DefaultForm(Of Form1)(), "OrizzontaleToolStripMenuItem").Text), storia(storia.Count - 1).Text)
    End Sub
End Class
