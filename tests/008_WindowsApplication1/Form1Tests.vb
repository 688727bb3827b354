''' <summary>008's main window, each of its jobs driven through Form1 as a user does.</summary>
Public Class Form1Tests

    <Fact>
    Public Sub StartMakesWorkFoldersCaptionsAndStatusBar()
        Dim f = Avvia()
        Dim tmp = Path.GetTempPath()
        ' Each work folder is created under the system temp path when the program starts.
        For Each nome In {"Bmp_Image_TorsaLor", "importa_formati", "TorsaLor24"}
            Assert.True(Directory.Exists(Path.Combine(tmp, nome)), nome)
        Next
        Assert.Equal("Open", Campo(f, "Apri").Text)
        Assert.Equal("Export to PDF..", Campo(f, "ToolStripMenuItem8").Text)
        Assert.Equal("Sepia", Campo(f, "SeppiaToolStripMenuItem1").Text)
        Assert.Equal("Freezer", Campo(f, "FreezerToolStripMenuItem1").Text)
        Assert.Equal(My.Computer.Info.OSFullName, Campo(f, "ver_wind").Text)
        ' The runtime version is shown after a leading " - ".
        Assert.Equal(" - " & Environment.Version.ToString(), Campo(f, "framew").Text)
    End Sub

    <Fact>
    Public Sub TheProgramStartsInstallsItsLanguageAndOpensTheFileOnItsCommandLine()
        Dim img = Immagine("riga di comando.png")
        Dim home = Environment.GetEnvironmentVariable("HOME")
        ' The program's own assembly runs as a child process with the image path as its argument.
        ' The folder given to Processo is where its work folder is later looked for.
        Using p = Processo($"""{GetType(Form1).Assembly.Location}"" ""{img}""", Path.Combine(home, "tmp_riga"))
            Dim finestra As String = Nothing
            For i = 1 To 60
                ' Titoli lists the open window titles. 60 tries at 500 ms allow about 30 seconds
                ' for a title that starts with the image's path.
                finestra = Titoli().FirstOrDefault(Function(t) t.StartsWith("Image TorsaLor - " & img))
                If finestra IsNot Nothing Then Exit For
                Threading.Thread.Sleep(500)
            Next
            ' The child is killed once the title is seen or the wait runs out, since it would
            ' otherwise stay open.
            p.Kill()
            Assert.NotNull(finestra)
        End Using
        Dim dati = Path.Combine(home, ".config", "Software TorsaLor", "Image TorsaLor", "3.0.5.0")
        Assert.True(File.Exists(Path.Combine(dati, "Italiano_IMAGE.trl")))
        ' The lines after the fifth are the language name and "2".
        Assert.Equal({"Italiano", "2"}, File.ReadAllLines(Path.Combine(home, ".config", "torsalor24", "sxconf.cff")).Skip(5))
        Assert.True(Directory.Exists(Path.Combine(home, "tmp_riga", "Bmp_Image_TorsaLor")))
    End Sub

    <Fact>
    Public Sub OpenFromMenuToolbarAndDrop()
        Dim f = ApriFile(Immagine("menu.png"))
        Dim pb = Campo(f, "PictureBox1")
        Assert.Equal(New Size(8, 6), pb.Image.Size)
        Assert.Equal(Color.Red.ToArgb(), Argb(pb.Image, 1, 3))
        ' The title is the program name, the file's path and the text of Lig(65).
        Assert.Equal("Image TorsaLor - " & Immagine("menu.png") & Lig(65), f.Text)
        Assert.True(Campo(f, "SalvaToolStripMenuItem").Enabled)

        Using New Dialogs(Immagine("barra.png", 5, 4))
            Clic(f, "ToolStripButton1")
        End Using
        Assert.Equal(New Size(5, 4), pb.Image.Size)

        Using New Dialogs()
            ' Dropping a 7 x 3 BMP on the window opens it the same way the open dialog does.
            Rilascia(f, Immagine("trascinata.bmp", 7, 3))
        End Using
        Assert.Equal(New Size(7, 3), pb.Image.Size)
        Assert.Equal(Color.Blue.ToArgb(), Argb(pb.Image, 6, 2))

        ' A JPEG (no alpha channel) is shown on screen too.
        Dim jpeg = Path.Combine(Cartella, "foto.jpeg")
        Using b As New Bitmap(40, 30), g = Graphics.FromImage(b)
            g.Clear(Color.Red)
            b.Save(jpeg, Imaging.ImageFormat.Jpeg)
        End Using
        Using New Dialogs(jpeg)
            Clic(f, "ToolStripButton1")
        End Using
        ' Refresh paints the picture box now, so Schermo reads what is really on screen.
        pb.Refresh()
        ' (20, 15) is the centre of the 40 x 30 image. Testing R > 200 allows for JPEG's lossy
        ' colours.
        Assert.True(Color.FromArgb(Schermo(pb, 20, 15)).R > 200)

        ' A file that does not load: said, and the image and title stay as they were.
        Dim guasto = Path.Combine(Cartella, "guasto.png"), titolo = f.Text
        File.WriteAllText(guasto, "no image")
        Using d As New Dialogs(guasto)
            Clic(f, "ToolStripButton1")
            Assert.StartsWith(Lig(76), d.Messages.Single())
        End Using
        Assert.Equal(titolo, f.Text)
        ' 40 x 30 is the JPEG opened just before, so the failed file changed nothing.
        Assert.Equal(New Size(40, 30), pb.Image.Size)
    End Sub

    <Fact>
    Public Sub NewBlankImageWithWhiteTransparentAndCustomBackground()
        Dim f = Avvia()
        ' Each case names the background option and the colour expected at the centre of the new
        ' image.
        For Each caso In {("Colore_Bianco", Color.White), ("Colore_Trasparente", Color.FromArgb(0)), ("Colore_Personalizzato", Color.Blue)}
            Using d As New Dialogs()
                d.OnOther = Sub(nuova)
                                If TypeOf nuova IsNot nuovaimmagine Then Return
                                ' Template 1 gives an 800 x 600 image, as the size check below
                                ' shows.
                                Campo(nuova, "Modelli").SelectedIndex = 1
                                Campo(nuova, caso.Item1).Checked = True
                                Clic(nuova, "OK_Button")
                            End Sub
                Clic(f, "ToolStripButton3")
            End Using
            Dim img As Image = Campo(f, "PictureBox1").Image
            Assert.Equal(New Size(800, 600), img.Size)
            ' (400, 300) is the centre. The transparent background reads as ARGB 0.
            Assert.Equal(caso.Item2.ToArgb(), Argb(img, 400, 300))
            Assert.Equal(" 800", Campo(f, "TextBox1").Text)
        Next
    End Sub

    <Fact>
    Public Sub SaveAsTheFilterChooses()
        Dim f = ApriFile(Immagine("dasalvare.png"))
        ' Each case pairs a FilterIndex (2, 4, 5, 6) with an output name and the two leading bytes
        ' that format starts with.
        For Each caso In {(2, "j.jpeg", New Byte() {&HFF, &HD8}), (4, "p.png", New Byte() {&H89, &H50}), (5, "g.gif", New Byte() {&H47, &H49}), (6, "t.tiff", New Byte() {&H49, &H49})}
            Dim uscita = Path.Combine(Cartella, caso.Item2)
            Campo(f, "SalvaImmagine").FilterIndex = caso.Item1
            Using d As New Dialogs(uscita)
                Clic(f, "SalvaToolStripMenuItem")
                ' The message is "Il file", the path, a line feed, then Lig(69).
                Assert.Equal("Il file " & uscita & vbLf & Lig(69), d.Messages.Single())
            End Using
            Assert.Equal(caso.Item3, File.ReadAllBytes(uscita).Take(2))
            Assert.Equal(New Size(8, 6), Image.FromFile(uscita).Size)
        Next
        ' From the toolbar, a save that fails (a 16-bit BMP, which Mono does not write) is said so, and the image stays unsaved.
        Campo(f, "SalvaImmagine").FilterIndex = 1
        ' OnOther ticks Formato0 in the window the save shows, then confirms with OK_Button.
        Using d As New Dialogs(Path.Combine(Cartella, "b16.bmp")) With {.OnOther = Sub(w)
                                                                              Campo(w, "Formato0").Checked = True
                                                                              Clic(w, "OK_Button")
                                                                          End Sub}
            Clic(f, "ToolStripButton2")
            Assert.EndsWith(Lig(70), d.Messages.Last())
        End Using
        ' After the failed save, salvato stays False.
        Assert.False(Campo(f, "salvato"))
    End Sub

    <Fact>
    Public Sub UndoHistoryListsRestoresAndClears()
        Dim f = ApriFile(Immagine("storia.png"))
        Dim storia As ToolStripMenuItem = Campo(f, "CronologiaAnnullamentiToolStripMenuItem")
        ' The right click at (1, 3), a red pixel, comes before the colour command. Afterwards (0,
        ' 3) reads ARGB 0.
        ClicImmagine(f, 1, 3, MouseButtons.Right)
        Clic(f, "ColoreToolStripMenuItem")
        Assert.Equal(0, Argb(Campo(f, "PictureBox1").Image, 0, 3))
        Assert.Equal({Lig(79), Lig(62)}, storia.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        ' Every history entry carries an image, not just text.
        Assert.All(storia.DropDownItems.Cast(Of ToolStripItem), Sub(i) Assert.NotNull(i.Image))

        ' Clicking the first entry brings back the red at (0, 3).
        storia.DropDownItems(0).PerformClick()
        Assert.Equal(Color.Red.ToArgb(), Argb(Campo(f, "PictureBox1").Image, 0, 3))

        Using d As New Dialogs()
            ' Yes answers the confirmation that clearing asks for.
            d.Answers.Enqueue(DialogResult.Yes)
            Clic(f, "SvuotaCronologiaAnnullamentiToolStripMenuItem")
        End Using
        ' After clearing, the history holds a single item with the text Lig(67).
        Assert.Equal(Lig(67), storia.DropDownItems.Cast(Of ToolStripItem).Single().Text)
    End Sub

    <Fact>
    Public Sub SelectAllRectangleEllipseAndRightClickDeselects()
        Dim f = ApriFile(Immagine("selezione.png"))
        Clic(f, "Tutto_s")
        ' Select all gives a far corner of " 8, 6", which is the image size.
        Assert.Equal(" 8, 6", Campo(f, "Label8").Text)
        Assert.True(Campo(f, "Taglia").Enabled)

        For Each voce In {"Rettangolo_s", "Cerchio_s"}
            Clic(f, voce)
            ' Choosing a shape drops the earlier selection, so Taglia stays disabled until two
            ' corners are clicked.
            Assert.False(Campo(f, "Taglia").Enabled)
            ClicImmagine(f, 1, 2)
            ClicImmagine(f, 5, 4)
            Assert.Equal(" 1, 2", Campo(f, "Label5").Text)
            Assert.Equal(" 5, 4", Campo(f, "Label8").Text)
            ' Corners (1, 2) and (5, 4) give width 5 - 1 = 4 and height 4 - 2 = 2.
            Assert.Equal(New Rectangle(1, 2, 4, 2), Campo(f, "rec"))
            Assert.True(Campo(f, "Taglia").Enabled)
        Next
        Assert.Equal(1, Campo(Nothing, "figura"))

        ' A right click on the image clears the selection and disables Taglia.
        ClicImmagine(f, 3, 3, MouseButtons.Right)
        Assert.False(Campo(Nothing, "sel"))
        Assert.False(Campo(f, "Taglia").Enabled)

        ' Corners clicked the other way round: the same rectangle, which a crop then takes.
        Seleziona(f, "Rettangolo_s", 5, 4, 1, 2)
        Assert.Equal(New Rectangle(1, 2, 4, 2), Campo(f, "rec"))
        Clic(f, "SenzaMarginiToolStripMenuItem")
        ' After the crop, (0, 0) is the old (1, 2) and (3, 1) is the old (4, 3).
        Assert.Equal({Color.Red.ToArgb(), Color.Blue.ToArgb()}, {Argb(Campo(f, "PictureBox1").Image, 0, 0), Argb(Campo(f, "PictureBox1").Image, 3, 1)})
    End Sub

    <Fact>
    Public Sub ZoomWindowShowsAndRefreshesTheImage()
        Dim f = ApriFile(Immagine("zoom.png"))
        Clic(f, "ZoomEstensioneToolStripMenuItem")
        Dim zoom = DefaultForm(Of Form3)()
        Assert.True(zoom.Visible)
        ' Assert.Same checks that the zoom window shows the very same Image object, not a copy.
        Assert.Same(Campo(f, "PictureBox1").Image, Campo(zoom, "piczoom").Image)
        Clic(f, "VerticaleToolStripMenuItem")
        ' Flipping and then undoing replaces Form1's image. Button2 refreshes the zoom window so
        ' it again holds that same object.
        Campo(f, "CronologiaAnnullamentiToolStripMenuItem").DropDownItems(0).PerformClick()
        Clic(zoom, "Button2")
        Assert.Same(Campo(f, "PictureBox1").Image, Campo(zoom, "piczoom").Image)
        Clic(zoom, "Button1")
        Assert.False(zoom.Visible)
    End Sub

    <Fact>
    Public Sub FileAndColourInformation()
        Dim f = ApriFile(Immagine("info.png"))
        ' The right click picks the colour at (1, 3), which the colour information then reports.
        ClicImmagine(f, 1, 3, MouseButtons.Right)
        Using d As New Dialogs()
            Clic(f, "InfoFile")
            Clic(f, "ToolStripButton10")
            ' Messages come in click order: first the file's width and height, then the colour's
            ' values.
            Assert.Contains(Lig(143) & "8" & vbCr & Lig(144) & "6", d.Messages(0))
            Assert.Contains(Lig(127) & "255" & vbCr & Lig(128) & "0", d.Messages(1))
        End Using
    End Sub

    <Fact>
    Public Sub ClosingAsksFirst()
        Dim f = ApriFile(Immagine("chiudi.png"))
        ' The flip leaves unsaved changes, so closing asks first.
        Clic(f, "VerticaleToolStripMenuItem")
        Using d As New Dialogs()
            ' No answers the question, and the window stays open.
            d.Answers.Enqueue(DialogResult.No)
            f.Close()
            Assert.Equal(Lig(64), d.Messages.Single())
        End Using
        Assert.True(f.Visible)
    End Sub

    ''' <summary>
    ''' Exit ends the process, so it runs in a child process: it opens an image and exits, which saves the recent
    ''' list and removes the temp files (the image the CAD program left there too); a second child, the restart,
    ''' finds the image in the recent files, reopens it and exits; a third exits with no image.
    ''' </summary>
    <Fact>
    Public Sub ExitSavesTheRecentListAndRemovesTempFilesRestartReopens()
        Dim img = Path.Combine(Cartella, "recente.png")
        ' With FIGLIO008 set, this run is a child and its value picks the step. The parent, in the
        ' Else branch, starts each child through Figlio.
        Dim modo = Environment.GetEnvironmentVariable("FIGLIO008")
        If modo <> "" Then
            Dim f As Form1
            If modo = "esci" Then
                f = ApriFile(Immagine("recente.png"))
            ElseIf modo = "vuota" Then
                ' No image, and the window resized (which shows the empty picture box).
                f = Avvia()
                f.Width -= 50
                ' The empty resto.bmp goes into "datamio". The parent expects it gone from
                ' tmp_esci/Bmp_Image_TorsaLor after this child exits.
                File.WriteAllText(Campo(Nothing, "datamio") & "resto.bmp", "")
            Else
                f = Avvia()
                Dim recenti As ToolStripMenuItem = Campo(f, "mnurecenti")
                Assert.Equal({img}, recenti.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                recenti.DropDownItems(0).PerformClick()
                Assert.Equal("Image TorsaLor - " & img & Lig(65), f.Text)
                Assert.Equal(Color.Blue.ToArgb(), Argb(Campo(f, "PictureBox1").Image, 7, 5))
                ' The parent looks for this marker in tmp_esci, the folder it gave the child. It
                ' proves this branch passed its checks.
                File.WriteAllText(Path.Combine(Path.GetTempPath(), "riaperta"), "")
            End If
            Using d As New Dialogs()
                d.Answers.Enqueue(DialogResult.Yes)
                ' Yes confirms the exit. The exit ends the process, so the Throw after it runs
                ' only if the program kept going.
                Clic(f, "EsciToolStripMenuItem")
            End Using
            Throw New Exception("Exit did not end the program")
        Else
            Dim home = Environment.GetEnvironmentVariable("HOME")
            Dim tmp = Path.Combine(home, "tmp_esci")
            Dim cad = Path.Combine(Directory.CreateDirectory(Path.Combine(tmp, "TorsaLor24")).FullName, "immacadvet.bmp")
            File.Copy(Immagine("cad.bmp"), cad, True)
            Dim questo = Reflection.MethodBase.GetCurrentMethod()
            ' Figlio returns the child's output. The absence of "[FAIL]" means the child's test
            ' passed.
            Assert.DoesNotContain("[FAIL]", Figlio(questo, "esci", tmp))
            ' Exactly one recenti.txt must exist anywhere under .config, and it must list the
            ' image.
            Assert.Contains(img, File.ReadAllLines(Directory.GetFiles(Path.Combine(home, ".config"), "recenti.txt", SearchOption.AllDirectories).Single()))
            Assert.False(File.Exists(cad))
            Assert.False(Directory.Exists(Path.Combine(tmp, "importa_formati")))
            Assert.DoesNotContain("[FAIL]", Figlio(questo, "riapri", tmp))
            Assert.True(File.Exists(Path.Combine(tmp, "riaperta")))
            Assert.DoesNotContain("[FAIL]", Figlio(questo, "vuota", tmp))
            Assert.False(File.Exists(Path.Combine(tmp, "Bmp_Image_TorsaLor", "resto.bmp")))
        End If
    End Sub
End Class
