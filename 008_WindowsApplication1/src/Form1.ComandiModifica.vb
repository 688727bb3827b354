' Edit commands of the main image form: copying the whole picture or the selection, select-all,
' quarter and half turns, cropping to the selection or keeping it inside a filled margin, writing
' text, sepia, transparency, file information, new images and opening or importing files. Most
' commands work on PictureBox1.Image together with the shared Graphics object Grafica, the
' selection held in inizio and rec, and the flag salvato. Four commands (rote, smargi, cmargi,
' impo) ask lig(88) first when salvato is False and go on only on Yes. Commands that replace the
' picture either redraw it through Grafica and rebind Grafica to the new bitmap, or save it under
' passaggi with copiatutto and then call paste. External programs are started with Shell without
' waiting, and the scanner and CAD launches are watched by Timer3 and Timer4, which keep the form
' disabled while those processes run.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Math
Imports System.Security.Permissions
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Snapshot of the whole picture: it is written as PNG under passaggi with a name built from
    ''' n_copia, then read back for the preview and the clipboard. Str puts a leading space before a
    ''' positive number, so with n_copia = 3 the file is passaggi &amp; " 3copia.png" and n_copia
    ''' becomes 4, giving each call a new file. rote and smargi run this right before paste.
    ''' </summary>
    Private Sub copiatutto()
        Try

            Dim bm As Bitmap = PictureBox1.Image
            Dim percorso As String = passaggi & Str(n_copia) & "copia.png"
            n_copia = n_copia + 1
            bm.Save(percorso, Imaging.ImageFormat.Png)
            ' The preview and the clipboard each get their own unlocked copy of the saved file.
            clipo.Image = LoadImageUnlocked(percorso)
            Clipboard.SetImage(LoadImageUnlocked(percorso))

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Crops the selection, whose top-left corner is inizio and whose size is rec.Width by
    ''' rec.Height, and puts that one Bitmap object in PictureBox2, clipo and the clipboard.
    ''' </summary>
    Private Sub copiaporzione()
        Try

            Dim m1 As Image = PictureBox1.Image
            Dim m2 As Bitmap = crop(m1, inizio.X, inizio.Y, rec.Width, rec.Height)
            PictureBox2.Image = m2
            clipo.Image = m2
            Clipboard.Clear()
            Clipboard.SetImage(m2)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub Infoprog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Infoprog.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub ImmagineVuotaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmagineVuotaToolStripMenuItem.Click
        vnuova()
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Dim gs As New EditorAlbumHTML
        gs.ShowDialog()
    End Sub
    Private Sub Tutto_s_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tutto_s.Click
        all_tutto()
    End Sub
    ''' <summary>
    ''' Select-all: both corner pairs (point0/point1 and p0/p1) are set to the origin and to w,h,
    ''' and rec is built from point0 and the absolute differences, so for w = 800 and h = 600 rec is
    ''' 0,0,800,600. sel and nsel mark the selection as active; any exception is dropped without a
    ''' message.
    ''' </summary>
    Private Sub all_tutto()
        Try
            point0.X = 0
            point1.X = w
            point0.Y = 0
            point1.Y = h
            p0.X = 0
            p0.Y = 0
            p1.X = w
            p1.Y = h
            inizio = point0

            Label5.Text = Str(point0.X) + "," + Str(point0.Y)
            Label8.Text = Str(point1.X) + "," + Str(point1.Y)
            rec = New Rectangle(point0.X, point0.Y, Abs(point1.X - point0.X), Abs(point1.Y - point0.Y))

            sel = True : nsel = 2
            ena_menu(True)
            PictureBox1.Refresh()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Ruota90ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ruota90ToolStripMenuItem.Click
        rote(1)
    End Sub
    ''' <summary>
    ''' Turns PictureBox1.Image in place by the code in verso. After the confirmation, the selection
    ''' is cleared and svuota runs before the turn; after it the picture is refreshed, saved and
    ''' copied by copiatutto, then pasted back with paste.
    ''' </summary>
    Private Sub rote(ByVal verso As Integer)
        '=================================================
        If salvato = False Then
            Dim ris As MsgBoxResult = MsgBox(lig(88), MsgBoxStyle.YesNo)
            If ris = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        End If
        '=======================================================

        des()
        svuota()
        ' Cases 2 and 3 apply the same turn; any other value rotates nothing but still saves and
        ' pastes.
        Select Case verso
            Case 1
                ' Rotate90FlipNone turns clockwise, the Rotate270FlipNone of the other cases turns
                ' counter-clockwise, and any quarter turn swaps width and height.
                PictureBox1.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
            Case 2
                PictureBox1.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Case 3
                PictureBox1.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
        End Select
        PictureBox1.Refresh()
        copiatutto()
        paste()

    End Sub

    Private Sub Ruota180ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ruota180ToolStripMenuItem.Click
        des()
        ' Unlike rote, this turn asks nothing about unsaved work and does not go through
        ' copiatutto and paste.
        ' Under Mono an image already shown keeps its look through a flip in place: the flip goes to a copy.
        PictureBox1.Image = PictureBox1.Image.Clone()
        ' A half turn keeps width and height, so nothing is resized.
        PictureBox1.Image.RotateFlip(RotateFlipType.Rotate180FlipNone)
        PictureBox1.Refresh()
    End Sub

    Private Sub RuoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RuoToolStripMenuItem.Click
        rote(2)
    End Sub

    ''' <summary>
    ''' Crops the picture to the selection: the crop at inizio with rec's size becomes
    ''' PictureBox1.Image, the selection is cleared, and the result goes through copiatutto and
    ''' paste as in rote, leaving salvato False. Any failure is dropped without a message.
    ''' </summary>
    Private Sub smargi()
        '=================================================
        If salvato = False Then
            Dim ris As MsgBoxResult = MsgBox(lig(88), MsgBoxStyle.YesNo)
            If ris = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        End If
        '=======================================================
        Try

            Dim m1 As Image = PictureBox1.Image
            Dim m2 As Bitmap = crop(m1, inizio.X, inizio.Y, rec.Width, rec.Height)
            PictureBox1.Image = m2
            des()
            copiatutto()
            paste()
            salvato = False
        Catch ex As Exception

        End Try

    End Sub
    Private Sub SenzaMarginiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SenzaMarginiToolStripMenuItem.Click

        smargi()

    End Sub

    Private Sub ConMarginiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConMarginiToolStripMenuItem.Click
        cmargi()
    End Sub
    ''' <summary>
    ''' Keeps the selection and covers the rest: the current image is stretched onto Disegno after
    ''' ModificaDimensioni, a rectangle (figura 0) or ellipse (figura 1) the size of PictureBox1 is
    ''' filled with brush_s from the origin, and the crop is laid back at inizio by IngAC_attaccax.
    ''' Any other figura value leaves the stretched image unfilled.
    ''' </summary>
    Private Sub cmargi()
        '=================================================
        If salvato = False Then
            Dim ris As MsgBoxResult = MsgBox(lig(88), MsgBoxStyle.YesNo)
            If ris = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        End If
        '=======================================================
        Try

            Dim m1 As Image = PictureBox1.Image
            ' The selection is cut here, before any drawing through Grafica starts.
            Dim m2 As Bitmap = crop(m1, inizio.X, inizio.Y, rec.Width, rec.Height)
            Dim r1 As New Rectangle(0, 0, PictureBox1.Width, PictureBox1.Height)
            Dim nB As Bitmap = Disegno
            ModificaDimensioni(nB.Width, nB.Height)
            Grafica.DrawImage(PictureBox1.Image, 0, 0, Disegno.Width, Disegno.Height)
            Select Case figura
                Case 0
                    Grafica.FillRectangle(brush_s, r1)
                Case 1
                    Grafica.FillEllipse(brush_s, r1)
            End Select
            PictureBox1.Image = Disegno
            IngAC_attaccax(PictureBox1.Image, m2, inizio.X, inizio.Y, 0)
            ' The form ends up showing bmp_o rather than Disegno; this method only reads bmp_o.
            PictureBox1.Image = bmp_o
            PictureBox1.Refresh()
            salvato = False
            des()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Val reads the leading number and stops at the first character it cannot use: "12px"
        ' gives 12, "abc" or an empty box gives 0.
        ridx = Val(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        ' Same parsing as TextBox1, for the y value.
        ridy = Val(TextBox2.Text)
    End Sub


    ''' <summary>
    ''' Opens the transparency panel: the slider starts at the last applied value opc, and
    ''' PictureBox4 previews the same Image object that PictureBox1 shows.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        GroupBox1.Visible = False
        GroupBox2.Visible = False
        Panel4.Visible = False
        TrackBar5.Value = opc
        PictureBox4.Image = PictureBox1.Image
        GroupBox3.Visible = True
        Panel5.Visible = False
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GroupBox3.Visible = False
        GroupBox1.Visible = False
        GroupBox2.Visible = False
        Panel4.Visible = False
        Panel5.Visible = True
    End Sub

    ''' <summary>
    ''' Applies the transparency: the slider value is kept in opc for the next opening of the panel,
    ''' and Imma_Trasparente runs with PictureBox1's back colour set to Transparent before and after
    ''' it.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        GroupBox3.Visible = False
        opc = TrackBar5.Value
        PictureBox1.BackColor = Color.Transparent
        Imma_Trasparente()
        PictureBox1.BackColor = Color.Transparent
    End Sub

    ''' <summary>
    ''' Preview only: traspa1 gets the selection corners or, with no selection, four zeros, plus the
    ''' slider value. Its input is the preview's current image, so after the first move it is the
    ''' previous result and not PictureBox1's picture. Example: inizio 10,20 and rec 100 by 50 give
    ''' corners 10,20 and 110,70.
    ''' </summary>
    Private Sub TrackBar5_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar5.Scroll
        Try


            Dim b1 As Bitmap
            If sel Then
                b1 = traspa1(PictureBox4.Image, inizio.X, inizio.Y, inizio.X + rec.Width, inizio.Y + rec.Height, TrackBar5.Value)
            Else
                b1 = traspa1(PictureBox4.Image, 0, 0, 0, 0, TrackBar5.Value)
            End If
            PictureBox4.Image = b1
            PictureBox4.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Sostiure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sostiure.Click
        ' trec and finizio receive the selection before the colour table opens, so they hold it
        ' while the dialog runs.
        trec = rec
        finizio = inizio
        tav_color.ShowDialog()
        ' As the toolbar's item does: Esci and Salva dispose its previews, so each opening needs a fresh window.
        tav_color.Dispose()

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        tra_copy = CheckBox1.Checked
    End Sub

    Private Sub TrackBar6_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar6.Scroll
        opc1 = TrackBar6.Value
    End Sub
    ''' <summary>
    ''' Opens the file named in cfil. Quotes are removed first, so a path wrapped in double quotes
    ''' still resolves, and an empty name does nothing. Only .BMP, .PNG, .JPEG, .JPG, .TIF, .TIFF
    ''' and .GIF, compared in upper case, are loaded here: ".jpg" passes, while any other extension
    ''' goes to impo1 and the method ends.
    ''' </summary>
    Private Sub subito()
        Try
            cfil = Replace(cfil, ControlChars.Quote, "")
            If cfil = "" Then Exit Sub
            Dim estensione As String = IO.Path.GetExtension(cfil)
            If UCase(estensione) <> ".BMP" And UCase(estensione) <> ".PNG" And UCase(estensione) <> ".JPEG" And UCase(estensione) <> ".TIF" And UCase(estensione) <> ".TIFF" And UCase(estensione) <> ".JPG" And UCase(estensione) <> ".GIF" Then
                impo1(cfil)
                Exit Sub
            End If
            If cfil <> "" Then
                FileDaAprire = cfil
                APRI_F()
                ' The size of the picture shown after APRI_F sets the new white canvas, and that
                ' picture is then drawn at its origin. If NuovaImmagine returns False the method
                ' stops before the title, recent list and history change.
                Dim mi As Image = PictureBox1.Image
                salvato = True
                If NuovaImmagine(mi.PhysicalDimension.Width, mi.PhysicalDimension.Height, Color.White) Then
                    'disegno dell'immagine appena aperta
                    w = mi.PhysicalDimension.Width
                    h = mi.PhysicalDimension.Height
                    Grafica.DrawImage(mi, 0, 0)
                Else
                    Exit Sub
                End If
                Me.Text = "Image TorsaLor - " & (FileDaAprire)
                recenti.aggiungi_rec(FileDaAprire)
                salvato = True
                svuota()
                accendi(True)
                AggiungiElementoCronologia(lig(79))
                centrax()
            End If


        Catch ex As Exception
            ' Any failure is shown with the lig(78) prefix in an error box.
            MessageBox.Show(lig(78) & ex.Message, "Image TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the selection when one is active, otherwise the whole picture, then clears the
    ''' selection with des.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Try


            If sel = False Then
                copiatutto()
            Else
                copiaporzione()
            End If
            des()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub WebcameraToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebcameraToolStripMenuItem.Click
        webcam.ShowDialog()
    End Sub

    ''' <summary>
    ''' Colour to transparent: Grafica is cleared to transparent and the copy drawn on it, so the
    ''' surface and the picture box end up with the same pixels; a history entry named after the
    ''' button is added.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Try
            Dim mm As Bitmap = New Bitmap(PictureBox1.Image)
            ' Every pixel that exactly matches PictureBox5.BackColor becomes fully transparent,
            ' in a copy that is then shown, so the Clear below cannot wipe it.
            mm.MakeTransparent(PictureBox5.BackColor)
            Grafica.Clear(Color.Transparent)
            Grafica.DrawImage(mm, 0, 0)
            PictureBox1.Image = mm
            AggiungiElementoCronologia(Button9.Text)
            PictureBox1.Refresh()
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub

    Private Sub InfoFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InfoFile.Click
        file_info()
    End Sub
    ''' <summary>
    ''' Builds a message in four blocks, each a title followed by its values, every piece separated
    ''' by vbCr: size, resolution, pixel count with pixel format of Disegno, then file data. Labels
    ''' come from lig entries 142 to 153. pixelCount is Width times Height, so 800 by 600 gives
    ''' 480000.
    ''' </summary>
    Private Sub file_info()
        Dim largh As Integer = Disegno.Width
        Dim altez As Integer = Disegno.Height
        Dim toolLine1 As String
        toolLine1 = lig(142) & vbCr & lig(143) & CStr(largh) & vbCr & lig(144) & CStr(altez)
        ' Line 2
        Dim Hres As Single = Disegno.HorizontalResolution
        Dim Vres As Single = Disegno.VerticalResolution
        Dim toolLine2 As String
        toolLine2 = lig(145) & vbCr & lig(146) & CStr(Hres) & vbCr & lig(147) & CStr(Vres)
        ' Line 3
        Dim pixelCount As Integer = Disegno.Width * Disegno.Height
        Dim format As String = Disegno.PixelFormat.ToString()
        Dim toolLine3 As String
        toolLine3 = "Pixel:" & vbCr & lig(148) & CStr(pixelCount) & vbCr & lig(149) & format
        ' Line 4
        Dim toolLine4 As String
        ' File data appears only when file names a path; otherwise that block carries lig(152)
        ' alone.
        If file <> "" Then
            ' File.
            Dim myFile As New System.IO.FileInfo(file)
            ' TrimStart drops the leading dot; a file with no extension has an empty Extension
            ' and an empty type.
            Dim type As String = myFile.Extension.TrimStart("."c).ToUpper()
            ' Dates use the current culture's long date and long time patterns, joined by a space.
            Dim created As String = myFile.CreationTime.ToLongDateString() & _
                                    " " & _
                                    myFile.CreationTime.ToLongTimeString()
            Dim modified As String = myFile.LastWriteTime.ToLongDateString() & _
                                     " " & _
                                     myFile.LastWriteTime.ToLongTimeString()
            toolLine4 = "File:" & vbCr & lig(149) & type & vbCr & lig(150) & created & vbCr & lig(151) & modified
        Else
            toolLine4 = "File:" & vbCr & lig(152)
        End If
        ' Build the information.
        Dim toolText As String
        toolText = toolLine1 & vbCr & toolLine2 & vbCr & toolLine3 & vbCr & toolLine4
        ' Show the information.
        MsgBox(toolText, MsgBoxStyle.Information, lig(153))
    End Sub
    Private Sub FontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontToolStripMenuItem.Click
        GroupBox2.Visible = False
        GroupBox1.Visible = False
        GroupBox3.Visible = False
        Panel5.Visible = False
        Panel4.Visible = True
    End Sub

    Private Sub annullascrivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles annullascrivi.Click
        GroupBox2.Visible = False
        GroupBox1.Visible = False
        GroupBox3.Visible = False
        Panel4.Visible = False
        Panel5.Visible = True
    End Sub

    ''' <summary>
    ''' Writes TextBox3's text into the picture with Colore and the chosen font, and an empty box
    ''' does nothing. The text starts at point0.X and one font height above point1.Y, so with
    ''' point1.Y = 200 and a font 24 high it is placed at y = 176.
    ''' </summary>
    Private Sub Scrivi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Scrivi.Click

        If TextBox3.Text = "" Then Exit Sub
        Dim sb1 As New SolidBrush(Colore)
        Dim bm2 As Bitmap = IngAC_IMMAGINE_SCRIVI(PictureBox1.Image, TextBox3.Text, sb1, point0.X, point1.Y - CarattereTesto.Height, CarattereTesto.Name, CarattereTesto.Size, CarattereTesto.Style)
        PictureBox1.Image = bm2
        PictureBox1.Refresh()

        AggiungiElementoCronologia(FontToolStripMenuItem.Text)
        ' The result is drawn through the old Grafica first, which is then disposed and recreated
        ' on bm2, so later drawing goes onto the new bitmap.
        Grafica.DrawImage(bm2, 0, 0)
        Grafica.Dispose()
        Grafica = Graphics.FromImage(bm2)
        salvato = False
        GroupBox2.Visible = False
        GroupBox1.Visible = False
        GroupBox3.Visible = False
        Panel4.Visible = False
        Panel5.Visible = True
        des()
        ena_menu(False)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Only OK in the font dialog changes CarattereTesto, its description label and TextBox3's
        ' font; Cancel keeps the previous font.
        If SelezionaCarattere.ShowDialog = Windows.Forms.DialogResult.OK Then
            CarattereTesto = SelezionaCarattere.Font
            tipocarattere.Text = SelezionaCarattere.Font.ToString
            CarattereTesto = SelezionaCarattere.Font
            TextBox3.Font = CarattereTesto
        End If
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        colore_infor()
    End Sub
    ''' <summary>
    ''' Sepia filter: SEPPIA's result replaces the picture, is recorded in history and becomes
    ''' Grafica's new target, as in Scrivi_Click; failures are ignored.
    ''' </summary>
    Sub seppi()
        Try


            Dim bp As Bitmap = SEPPIA(PictureBox1.Image)
            PictureBox1.Image = bp
            PictureBox1.Refresh()
            AggiungiElementoCronologia(SeppiaToolStripMenuItem.Text)
            Grafica.DrawImage(bp, 0, 0)
            Grafica.Dispose()
            Grafica = Graphics.FromImage(bp)
            salvato = False
        Catch ex As Exception

        End Try
    End Sub


    Private Sub CAD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAD.Click

        ' Timer4 starts before Shell, which returns without waiting, so its ticks can find the new
        ' process and keep the form disabled while it runs.
        Timer4.Enabled = True
        Call Shell("TorsaLor Raster CAD.exe ", AppWinStyle.NormalNoFocus, False)
    End Sub


    Private Sub svuotaAppunti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles svuotaAppunti.Click
        Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' While any process with this name exists the form stays disabled; on the first tick that
    ''' finds none, the timer stops and the form is enabled again. GetProcessesByName takes the name
    ''' without ".exe". An exception, such as one from reading a process's MainModule, skips the
    ''' enable or disable step for that tick while the timer keeps running.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Dim valido As Boolean
        Try
            Dim proc() As Process = Process.GetProcessesByName("Image Scanner")
            For Each p As Process In proc
                Debug.Print(p.MainModule.FileName)
                valido = True
            Next
            If valido Then
                Me.Enabled = False
            Else
                Timer3.Enabled = False
                Me.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same watch as Timer3_Tick, for the CAD program started by CAD_Click and ToolStripButton8.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        Dim valido As Boolean
        Try
            Dim proc() As Process = Process.GetProcessesByName("TorsaLor Raster CAD")
            For Each p As Process In proc
                Debug.Print(p.MainModule.FileName)
                valido = True
            Next
            If valido Then
                Me.Enabled = False
            Else
                Timer4.Enabled = False
                Me.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fills rec with Colore directly on PictureBox1.Image: a rectangle when figura is 0, an
    ''' ellipse for any other value. The selection is then cleared, a history entry named after
    ''' forma is added and salvato becomes False.
    ''' </summary>
    Private Sub disegnox()
        Try

            Dim sb1 As New SolidBrush(Colore)
            Dim gr As Graphics
            gr = Graphics.FromImage(PictureBox1.Image)

            If figura = 0 Then
                gr.FillRectangle(sb1, rec)
            Else
                gr.FillEllipse(sb1, rec)
            End If
            des()
            AggiungiElementoCronologia(forma.Text)
            salvato = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub forma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles forma.Click
        disegnox()
    End Sub


    Private Sub IMPORTA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IMPORTA.Click
        impo()
    End Sub

    Private Sub eli1()
        ' Cancella tutto il contenuto, sottocartelle e rispettivo contenuto
        Try
            ' The folder also holds copiatutto's PNG copies and impo's exchange file, so they go
            ' with it; errors are ignored.
            If My.Computer.FileSystem.DirectoryExists(passaggi) Then
                My.Computer.FileSystem.DeleteDirectory(passaggi, Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Creates a blank picture from the dialog's width, height and background colour. neew is True
    ''' while NuovaImmagine runs and goes back to False only when it succeeds; a cancelled dialog
    ''' changes nothing.
    ''' </summary>
    Private Sub vnuova()
        Dim vu As New nuovaimmagine()
        If vu.ShowDialog() = Windows.Forms.DialogResult.OK Then
            'immagine nuova
            neew = True
            If NuovaImmagine(vu.Larghezza.Value, vu.Altezza.Value, vu.ColoreSfondo) Then
                AggiungiElementoCronologia(lig(80))
                accendi(True)
                salvato = False
                neew = False
                svuota()
                centrax()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Imports the file chosen in OpenAltri through Image_Import.exe. The path and its bare name
    ''' are written as two lines to file_passo.txt in passaggi, the converter is started without
    ''' waiting, and the lig(306) message holds the method until the user closes it. The result is
    ''' expected at passaggi plus name plus ".bmp": choosing foto.raw looks for passaggi &amp;
    ''' "foto.bmp". If that file is missing, an error names the path and the import stops.
    ''' </summary>
    Private Sub impo()

        '=================================================
        If salvato = False Then
            Dim ris As MsgBoxResult = MsgBox(lig(88), MsgBoxStyle.YesNo)
            If ris = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        End If
        '=======================================================
        Try
            If OpenAltri.ShowDialog() = Windows.Forms.DialogResult.OK Then

                FileDaAprire = OpenAltri.FileName
                Dim nf As String = IO.Path.GetFileNameWithoutExtension(OpenAltri.FileName)

            ' Channel 1 is closed first so FileOpen can take it even if an earlier run left it
            ' open.
            FileClose(1)
                FileOpen(1, passaggi & "file_passo.txt", OpenMode.Output)
                PrintLine(1, FileDaAprire)
                PrintLine(1, nf)
                FileClose(1)
                Shell("Image_Import.exe ", AppWinStyle.NormalNoFocus, False)
                MessageBox.Show(lig(306))
                If My.Computer.FileSystem.FileExists(passaggi & nf & ".bmp") Then
                    FileDaAprire = passaggi & nf & ".bmp"
                    APRI_F()
            Else
                    MessageBox.Show("Error File Import...." & passaggi & nf & ".bmp")
                    Exit Sub

                End If
                ' From here the steps repeat subito: white canvas of the picture's size, picture
                ' drawn at the origin, then title, salvato, history and centring. Unlike subito,
                ' the recent list is not updated and the title carries no file name.
                Dim mi As Image = PictureBox1.Image
                If NuovaImmagine(mi.PhysicalDimension.Width, mi.PhysicalDimension.Height, Color.White) Then
                    'disegno dell'immagine appena aperta
                    w = mi.PhysicalDimension.Width
                    h = mi.PhysicalDimension.Height

                    Grafica.DrawImage(mi, 0, 0)


                Else
                    Exit Sub
                End If
                Me.Text = "Image TorsaLor - "
                salvato = True
                svuota()
                accendi(True)
                AggiungiElementoCronologia(lig(79))
                centrax()

            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        vnuova()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        impo()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        stampa.ShowDialog()
    End Sub

    Private Sub RettangoloToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RettangoloToolStripMenuItem.Click
        ' Starts a rectangle selection: p0 and p1 go back to the origin, and figura 0 makes later
        ' fills by disegnox and cmargi rectangular.
        des()
        p1.X = 0 : p0.X = 0 : p1.Y = 0 : p0.Y = 0
        sel = True
        figura = 0
        azione.Text = Rettangolo_s.Text & lig(82)
        ToolTip1.SetToolTip(PictureBox1, azione.Text)
    End Sub

    Private Sub EllisseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EllisseToolStripMenuItem.Click
        ' Same as the rectangle item with figura 1, except that p0 and p1 keep their previous
        ' values.
        des()
        sel = True
        figura = 1
        azione.Text = Cerchio_s.Text & lig(84)
        ToolTip1.SetToolTip(PictureBox1, azione.Text)
    End Sub

    Private Sub DeselezioneToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeselezioneToolStripMenuItem.Click
        des()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try
            ' The scanner program is launched with Timer3 watching it; if Shell throws, for
            ' example when the program is not found, the timer is switched off again so it does
            ' not keep polling.
            Timer3.Enabled = True
            Call Shell("Image Scanner.exe ", AppWinStyle.NormalNoFocus, False)
        Catch ex As Exception
            Timer3.Enabled = False
        End Try
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Try
            webcam.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try
            Timer4.Enabled = True
            Call Shell("TorsaLor Raster CAD.exe ", AppWinStyle.NormalNoFocus, False)
        Catch ex As Exception
            Timer4.Enabled = False
        End Try
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        ' After confirmation eli runs and End stops the program at once, without raising the
        ' form's closing events.
        Dim rr As MsgBoxResult = MsgBox(lig(64), MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Image TorsaLor")
        If rr = MsgBoxResult.Yes Then
            eli()
            End
        Else
        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        file_info()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        colore_infor()
    End Sub

End Class
