' Menu, toolbar and timer handlers for the main image form: showing colour information, clipboard
' copy and paste, colour filters, mirroring and rotation, effects, sharpening, darkening outside a
' selection, and export or import through external programs. Most edits follow the same order:
' build a new bitmap from PictureBox1.Image, show it, add a history entry with
' AggiungiElementoCronologia, draw the result through Grafica, then point Grafica at the new
' bitmap. Most edits also set salvato to False, and the recent-files handler checks that flag
' before it replaces the image. The form state these handlers share includes Colore, rec, sel, w,
' h and the folder paths in passaggi and datato. Exchanges with external programs go through
' files: a handoff text file or a temporary image is written before Shell starts the program.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32.Registry
Imports System.IO.Compression
Imports Microsoft.VisualBasic.FileIO
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "gestione colori"
    ''' <summary>
    ''' Builds one message box from Colore's ARGB bytes, its hue (0 to 360), saturation and
    ''' brightness (both 0 to 1), its name and its ToString text. Labels come from lig(126) to
    ''' lig(138). Any exception is swallowed, so nothing appears on failure. For opaque pure red the
    ''' lines read A 255, R 255, G 0, B 0, and then hue 0, saturation 1, brightness 0.5.
    ''' </summary>
    Private Sub colore_infor()
        Try
            Dim a1 As Integer = Colore.A
            Dim r1 As Integer = Colore.R
            Dim g1 As Integer = Colore.G
            Dim b1 As Integer = Colore.B
            Dim rr As String = lig(126) + CStr(a1) + vbCr + lig(127) + CStr(r1) + vbCr + lig(128) + CStr(g1) + vbCr + lig(129) + CStr(b1)
            Dim h1 As Single = Colore.GetHue()
            Dim s As Single = Colore.GetSaturation()
            Dim bb As Single = Colore.GetBrightness()
            Dim r2 As String = lig(130) + CStr(h1) + vbCr + lig(131) + CStr(s) + vbCr + lig(132) + CStr(bb)
            Dim r3 As String = lig(133) + Colore.Name
            Dim r4 As String = lig(134) & Colore.ToString
            ' The three sections are headed by lig(135), lig(136) and lig(137), and each value
            ' sits on its own line, split by vbCr.
            Dim r5 As String = lig(135) + vbCr + rr + vbCr + lig(136) + vbCr + r2 + vbCr + lig(137) + vbCr + r3 + vbCr + r4
            MsgBox(r5, MsgBoxStyle.Information, lig(138))
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripMenuItem7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        all_tutto()
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Empties the system clipboard of whatever it holds, images and text alike.
        Clipboard.Clear()
    End Sub
    Private Sub ToolStripButton13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        ' With no active selection the whole image is copied, otherwise only the selected portion.
        ' des() runs afterwards in both cases.
        If sel = False Then
            copiatutto()
        Else
            copiaporzione()
        End If
        des()
    End Sub
    Private Sub SostituireImmagineClipboardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SostituireImmagineClipboardToolStripMenuItem.Click
        paste()
    End Sub
    Private Sub IncollaImmagineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IncollaImmagineToolStripMenuItem.Click
        paste1()
    End Sub
    Private Sub ToolStripButton16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        cut_image()
    End Sub
    Private Sub SenzaMrginiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SenzaMrginiToolStripMenuItem.Click
        smargi()
    End Sub
    Private Sub ConMarginiToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConMarginiToolStripMenuItem1.Click
        cmargi()
    End Sub
    ''' <summary>
    ''' Each of these panel buttons leaves exactly one of GroupBox1, GroupBox2, GroupBox3, Panel4
    ''' and Panel5 visible and hides the other four.
    ''' </summary>
    Private Sub ToolStripButton15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        GroupBox2.Visible = False
        GroupBox1.Visible = False
        GroupBox3.Visible = False
        Panel5.Visible = False
        Panel4.Visible = True
    End Sub
    Private Sub ToolStripButton20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        GroupBox1.Visible = False
        GroupBox2.Visible = False
        Panel4.Visible = False
        ' opc must lie within TrackBar5's Minimum and Maximum, or this assignment throws, since
        ' the handler has no Try block.
        TrackBar5.Value = opc
        ' PictureBox4 gets a reference to the same Image object, not a copy, so a change made in
        ' place to one shows in both.
        PictureBox4.Image = PictureBox1.Image
        GroupBox3.Visible = True
        Panel5.Visible = False
    End Sub
    Private Sub ToolStripButton21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton21.Click
        disegnox()
    End Sub
    Private Sub ToolStripButton22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton22.Click
        ' Str puts a leading space before a non-negative number, so a width of 640 shows as " 640"
        ' in the box.
        TextBox1.Text = Str(w)
        TextBox2.Text = Str(h)
        GroupBox1.Visible = True
        GroupBox3.Visible = False
        GroupBox2.Visible = False
        Panel4.Visible = False
        Panel5.Visible = False
    End Sub
    Private Sub ToolStripButton23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton23.Click
        ' Turns every pixel that exactly matches Colore fully transparent and makes the result the
        ' displayed image. Any failure is reported with lig(78) followed by the exception text.
        Try
            Disegno = New Bitmap(PictureBox1.Image)
            ' Immagine1 refers to the same bitmap as Disegno, a copy of the displayed image, so the
            ' Clear below cannot wipe it when Grafica draws on the displayed image.
            Dim Immagine1 As Bitmap = Disegno
            Immagine1.MakeTransparent(Colore)
            ' The surface is cleared before drawing, so pixels that are now transparent show
            ' through. Without the clear, the old opaque pixels underneath would stay visible.
            Grafica.Clear(Color.Transparent)
            Grafica.DrawImage(Immagine1, 0, 0)
            AggiungiElementoCronologia(lig(62))
            PictureBox1.Image = Disegno
            PictureBox1.Refresh()
        Catch ex As Exception
            MessageBox.Show(lig(78) + ex.Message)
        End Try
    End Sub

    Private Sub ToolStripButton25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton25.Click
        Form3.Show()
    End Sub
    Private Sub OpzioniColoriToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpzioniColoriToolStripMenuItem1.Click
        car_p()
    End Sub
    Private Sub ColoraImmagineToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ColoraImmagineToolStripMenuItem1.Click
        col()
    End Sub
    Private Sub SostituireColoreToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SostituireColoreToolStripMenuItem.Click
        ' rec and inizio are copied into trec and finizio before the modal dialog opens, so the
        ' dialog starts from the current values.
        trec = rec
        finizio = inizio
        tav_color.ShowDialog()
        ' A form closed after ShowDialog is not disposed automatically, so it is released here.
        tav_color.Dispose()
        ' faix marks that a replacement happened. Only then is a history entry added, and it is
        ' reset to False so the next opening starts unflagged.
        If faix = True Then
            AggiungiElementoCronologia(SostituireColoreToolStripMenuItem.Text)
        End If
        faix = False
        eliminatutto()
    End Sub
    Private Sub deforma_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deforma.CheckedChanged
        ' Flips defo and sets the box to the new value. When defo already matched the box, that
        ' value equals Checked, so the assignment raises no further event.
        If defo = False Then
            defo = True
            deforma.Checked = True
        Else
            defo = False
            deforma.Checked = False
        End If
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Cancel leaves Colore untouched. On OK the four channel bytes go to the Value of four
        ' controls, and PictureBox5 previews the colour.
        If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Colore = ColorDialog1.Color
            a.Value = CInt(Colore.A)
            r.Value = CInt(Colore.R)
            v.Value = CInt(Colore.G)
            b.Value = CInt(Colore.B)
            PictureBox5.BackColor = Colore
        End If
    End Sub
#End Region
#Region "filtri"
    Private Sub BlueToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BlueToolStripMenuItem.Click
        Try
            ' The four colour items differ only in the value of cosa (0 to 3) set before filtro_colore and
            ' in their history label.
            cosa = 0
            Dim Bmm As Bitmap
            Bmm = filtro_colore(PictureBox1.Image)
            PictureBox1.Image = Bmm
            PictureBox1.Refresh()
            AggiungiElementoCronologia(BlueToolStripMenuItem.Text)
            ' The result is drawn onto the old Grafica target first. Grafica is then rebound to
            ' Bmm, so later drawing lands in the bitmap now on screen.
            Grafica.DrawImage(Bmm, 0, 0)
            Grafica = Graphics.FromImage(Bmm)
            ' Marks the image as changed, so opening a recent file asks before discarding it.
            ' Exceptions in these handlers are ignored without a message.
            salvato = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub RedToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RedToolStripMenuItem.Click
        Try
            cosa = 1
            Dim Bmm As Bitmap
            Bmm = filtro_colore(PictureBox1.Image)
            PictureBox1.Image = Bmm
            PictureBox1.Refresh()
            AggiungiElementoCronologia(RedToolStripMenuItem.Text)
            Grafica.DrawImage(Bmm, 0, 0)
            Grafica = Graphics.FromImage(Bmm)
            salvato = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub YellowToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles YellowToolStripMenuItem.Click
        Try
            cosa = 2
            Dim Bmm As Bitmap
            Bmm = filtro_colore(PictureBox1.Image)
            PictureBox1.Image = Bmm
            PictureBox1.Refresh()
            AggiungiElementoCronologia(YellowToolStripMenuItem.Text)
            Grafica.DrawImage(Bmm, 0, 0)
            Grafica = Graphics.FromImage(Bmm)
            salvato = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub YellowToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles YellowToolStripMenuItem1.Click
        Try
            cosa = 3
            Dim Bmm As Bitmap
            Bmm = filtro_colore(PictureBox1.Image)
            PictureBox1.Image = Bmm
            PictureBox1.Refresh()
            AggiungiElementoCronologia(YellowToolStripMenuItem1.Text)
            Grafica.DrawImage(Bmm, 0, 0)
            Grafica = Graphics.FromImage(Bmm)
            salvato = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves a PNG copy of the image as PDF.png in the datato folder, turns on the Timer5 polling
    ''' and starts the external PDF program. Shell returns without waiting for that program.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Try
            Dim k As Bitmap = New Bitmap(PictureBox1.Image)
            Dim file_pdf As String = datato + "PDF.png"
            k.Save(file_pdf, Imaging.ImageFormat.Png)
            Timer5.Enabled = True
            Shell("PDF TorsaLor.exe", AppWinStyle.NormalNoFocus)
            ' The PNG is already written, so the bitmap copy is no longer needed.
            k.Dispose()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Polls while the PDF tool runs: the form stays disabled as long as any process named "PDF
    ''' TorsaLor" exists, and once none is left the timer stops, the form is re-enabled and the
    ''' temporary PNG is deleted.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        ' exist starts False and becomes True only if the loop finds at least one matching
        ' process.
        Dim exist As Boolean
        Try
            ' GetProcessesByName takes the process name without the .exe extension.
            For Each proc As Process In Process.GetProcessesByName("PDF TorsaLor")
                exist = True
            Next
            If exist Then
                Me.Enabled = False
            Else
                Timer5.Enabled = False
                Me.Enabled = True
                elimina_pdf()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Removes the temporary PDF.png from the datato folder when it is present. Errors such as a
    ''' locked file are ignored.
    ''' </summary>
    Private Sub elimina_pdf()
        Try
            Dim file_pdf As String = datato + "PDF.png"
            If System.IO.File.Exists(file_pdf) Then
                System.IO.File.Delete(file_pdf)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub catturapdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles catturapdf.Click
        Try
            cattura_pdf.ShowDialog()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the datima folder and everything inside it, but only when the folder exists. Errors
    ''' are swallowed.
    ''' </summary>
    Private Sub direrase()
        Try
            If My.Computer.FileSystem.DirectoryExists(datima) Then
                My.Computer.FileSystem.DeleteDirectory(datima, FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub mnurecenti_DropDownItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnurecenti.DropDownItemClicked
        Try
            Dim m As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            ' The item's position counts from 0, while recenti.salva_f is read at i + 1, so the
            ' first entry in the menu maps to slot 1.
            Dim i = m.DropDownItems.IndexOf(e.ClickedItem)
            Dim nome As String = recenti.salva_f(i + 1)
            ' With unsaved changes only Yes continues. Any other answer returns before anything is
            ' loaded.
            If salvato = False Then
                Dim risp As MsgBoxResult = MsgBox(lig(88), MsgBoxStyle.YesNo)
                If risp = vbYes Then
                Else
                    Exit Sub
                End If
            End If
            ' FileDaAprire is set before APRI_F is called, and the loaded image is then read back
            ' from PictureBox1.
            FileDaAprire = nome
            APRI_F()
            salvato = True
            Dim img As Image = PictureBox1.Image
            ' For a bitmap, PhysicalDimension gives its size in pixels. When NuovaImmagine accepts
            ' that size, w and h take it and the loaded image is drawn at the origin. A False
            ' result returns without changing the title or the history.
            If NuovaImmagine(img.PhysicalDimension.Width, img.PhysicalDimension.Height, Color.White) = True Then
                w = img.PhysicalDimension.Width
                h = img.PhysicalDimension.Height
                Grafica.DrawImage(img, 0, 0)
                svuota()
                Me.Text = "Image TorsaLor - " + nome
                accendi(True)
                AggiungiElementoCronologia(lig(79))
                centrax()
            Else
                Exit Sub
            End If
        Catch ex As Exception
            ' Any failure while opening shows the lig(78) text in an error box.
            MessageBox.Show(lig(78), "Image TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Loads a file the user picks, saves it as a numbered PNG in passaggi, and places that PNG in
    ''' clipo, on the clipboard and in Pictu.
    ''' </summary>
    Private Sub carica_clip()
        Dim sr As String
        Try
            If ApriImmagine.ShowDialog() = DialogResult.OK Then
                Dim namefile As String = ApriImmagine.FileName
                Dim Immagine As Bitmap = CType(Image.FromFile(namefile), Bitmap)
                ' Str adds a leading space, so with n_copia 3 the file is named passaggi + "
                ' 3copia.png". The counter then moves on, so each load writes a new file.
                ' Image.FromFile keeps its file open while the image lives, so a fixed name could
                ' fail on a second load.
                sr = passaggi + Str(n_copia) + "copia.png"
                n_copia += 1
                Immagine.Save(sr, Imaging.ImageFormat.Png)
                clipo.Image = Image.FromFile(sr)
                Clipboard.SetImage(Image.FromFile(sr))
                Pictu.Image = Image.FromFile(sr)
                Pictu.Dispose()
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Same toggle as deforma, applied to defo1 and CheckBox2.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If defo1 = False Then
            defo1 = True
            CheckBox2.Checked = True
        Else
            defo1 = False
            CheckBox2.Checked = False
        End If
    End Sub
#End Region
#Region "rotazione e specchio"
    Private Sub VerticaleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VerticaleToolStripMenuItem.Click
        mirror(0, VerticaleToolStripMenuItem.Text)
    End Sub
    Private Sub OrizzontaleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrizzontaleToolStripMenuItem.Click
        mirror(1, OrizzontaleToolStripMenuItem.Text)
    End Sub
    ''' <summary>
    ''' index 0 flips top to bottom (FlipY) and index 1 flips left to right (FlipX). Any other index
    ''' leaves the image as it is but still records history under t.
    ''' </summary>
    Private Sub mirror(ByVal index As Integer, ByVal t As String)
        Try
            ' Under Mono an image already shown keeps its look through a flip in place: the flip goes to a copy.
            PictureBox1.Image = PictureBox1.Image.Clone()
            Select Case index
                Case 0
                    PictureBox1.Image.RotateFlip(RotateFlipType.RotateNoneFlipY)
                Case 1
                    PictureBox1.Image.RotateFlip(RotateFlipType.RotateNoneFlipX)
            End Select
            ' Invalidate queues a repaint, so the flipped copy appears.
            PictureBox1.Invalidate()
            Dim Immagine As Bitmap = PictureBox1.Image
            AggiungiElementoCronologia(t)
            Grafica.DrawImage(Immagine, 0, 0)
            ' As with the filters, Grafica is rebound to the flipped bitmap so later drawing
            ' targets the shown image.
            Grafica = Graphics.FromImage(Immagine)
            salvato = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Ruota90ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ruota90ToolStripMenuItem1.Click
        rote(1)
    End Sub
    Private Sub Ruota180ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ruota180ToolStripMenuItem1.Click
        ' Unlike mirror, this rotation adds no history entry and leaves salvato and Grafica
        ' unchanged.
        des()
        PictureBox1.Image = PictureBox1.Image.Clone()
        PictureBox1.Image.RotateFlip(RotateFlipType.Rotate180FlipNone)
        PictureBox1.Refresh()
    End Sub
    Private Sub Ruota270ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Ruota270ToolStripMenuItem.Click
        rote(2)
    End Sub
    Private Sub SpecchioVerticaleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpecchioVerticaleToolStripMenuItem.Click
        ' The context-menu items reuse the main items' text, so both paths write the same history
        ' label.
        mirror(0, VerticaleToolStripMenuItem.Text)
    End Sub
    Private Sub SpecchioOrizzontaleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SpecchioOrizzontaleToolStripMenuItem.Click
        mirror(1, OrizzontaleToolStripMenuItem.Text)
    End Sub
#End Region
#Region "effetti"
    Private Sub GrigioToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigioToolStripMenuItem1.Click
        grey()
    End Sub
    Private Sub SeppiaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeppiaToolStripMenuItem.Click
        seppi()
    End Sub
    Private Sub NegativoToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NegativoToolStripMenuItem1.Click
        nega()
    End Sub
    ''' <summary>
    ''' Applies freezer to the shown image, using the same show, record, draw and rebind order as
    ''' the colour filters.
    ''' </summary>
    Private Sub freezerx()
        Try
            Dim Bmm As Bitmap
            Bmm = freezer(PictureBox1.Image)
            PictureBox1.Image = Bmm
            PictureBox1.Refresh()
            AggiungiElementoCronologia(FreezerToolStripMenuItem.Text)
            Grafica.DrawImage(Bmm, 0, 0)
            Grafica = Graphics.FromImage(Bmm)
            salvato = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FreezerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FreezerToolStripMenuItem.Click
        freezerx()
    End Sub
    Private Sub GrigioToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrigioToolStripMenuItem.Click
        grey()
    End Sub
    Private Sub NegativoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NegativoToolStripMenuItem.Click
        nega()
    End Sub
    Private Sub SeppiaToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeppiaToolStripMenuItem1.Click
        seppi()
    End Sub
    Private Sub FreezerToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FreezerToolStripMenuItem1.Click
        freezerx()
    End Sub
#End Region
#Region "importa ed export"
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        altri()
    End Sub
    ''' <summary>
    ''' Exports through an external saver: the image goes to a temporary file, and the handoff file
    ''' names that file and the chosen destination.
    ''' </summary>
    Private Sub altri()
        Try
            ' The ICO entry is offered only when both sides are under 256 pixels. A 300 by 100
            ' image gets no ICO option.
            If h < 256 And w < 256 Then
                SalvaAltro.Filter = filtro + "|File ICO (*.ico)|*.ico"
            Else
                SalvaAltro.Filter = filtro
            End If
            If SalvaAltro.ShowDialog() = DialogResult.OK Then
                Dim F1 As String = SalvaAltro.FileName
                Dim F2 As String
                ' FilterIndex counts from 1. The sixth entry gets a PNG intermediate and every
                ' other entry a BMP.
                If SalvaAltro.FilterIndex = 6 Then
                    F2 = passaggi + "xxx.png"
                    PictureBox1.Image.Save(F2, ImageFormat.Png)

                Else
                    F2 = passaggi + "xxx.bmp"
                    PictureBox1.Image.Save(F2, ImageFormat.Bmp)
                End If
                ' Closing file number 1 first frees it in case it was left open, since FileOpen
                ' fails on a number already in use.
                FileClose(1)
                FileOpen(1, passaggi + "file_passo.txt", OpenMode.Output)
                ' The external saver's handoff file holds the temporary image path on line one and
                ' the destination path on line two.
                PrintLine(1, F2)
                PrintLine(1, F1)
                FileClose(1)
                Shell(("Image_Save.exe "), AppWinStyle.NormalNoFocus)

                ' Kill runs only after the user closes this message, so the temporary file stays
                ' in place while the saver may still be reading it.
                MessageBox.Show(lig(307))
                Kill(F2)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Imports an image through the external importer and then treats the result like a freshly
    ''' opened file.
    ''' </summary>
    Private Sub impo1(ByVal fileso As String)
        Try
            FileDaAprire = fileso
            ' For a source such as foto.tif, x1 is "foto", and the converted file is expected at
            ' passaggi & "foto.bmp".
            Dim x1 = System.IO.Path.GetFileNameWithoutExtension(fileso)
            FileClose(1)
            FileOpen(1, passaggi + "file_passo.txt", OpenMode.Output)
            PrintLine(1, FileDaAprire)
            PrintLine(1, x1)
            FileClose(1)
            Shell(("Image_Import.exe "), AppWinStyle.NormalNoFocus)
            MessageBox.Show(lig(306))
            ' If the expected BMP is missing, the path is reported and the current image is kept.
            If (My.Computer.FileSystem.FileExists(passaggi & x1 & ".bmp")) = False Then
                MessageBox.Show(("Error File Import...." & passaggi) & x1 & ".bmp")
                Exit Sub
            End If
            FileDaAprire = passaggi & x1 & ".bmp"
            APRI_F()
            Dim img As Image = PictureBox1.Image
            ' Mirrors the recent-file branch: the size comes from the loaded image, it is drawn at
            ' the origin, and a False result stops before the title and history change.
            If NuovaImmagine(img.PhysicalDimension.Width, img.PhysicalDimension.Height, Color.White) = True Then
                w = img.PhysicalDimension.Width
                h = img.PhysicalDimension.Height
                Grafica.DrawImage(img, 0, 0)
            Else
                Exit Sub
            End If
            Me.Text = "Image TorsaLor - "
            salvato = True
            svuota()
            accendi(True)
            AggiungiElementoCronologia(lig(79))
            centrax()
        Catch ex As Exception
        End Try
    End Sub
#End Region
#Region "sfuoca e luminosita e contrasto"
    ''' <summary>
    ''' Blurs the image with SFOCA at level 1 and records it. Unlike the filters, Grafica is neither
    ''' redrawn nor rebound here.
    ''' </summary>
    Private Sub immagine_sfuoca()
        Try
            Dim Immagine2 As Bitmap = SFOCA(PictureBox1.Image, 1)
            PictureBox1.Image = Immagine2
            AggiungiElementoCronologia(BlurToolStripMenuItem1.Text)
            salvato = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub BlurToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BlurToolStripMenuItem1.Click
        immagine_sfuoca()
    End Sub
    Private Sub ToolStripButton29_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton29.Click
        lumi()
    End Sub
    Private Sub ToolStripButton30_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton30.Click
        scur()
    End Sub
    Private Sub ToolStripButton31_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton31.Click
        contra()
    End Sub
    Private Sub BlurToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BlurToolStripMenuItem2.Click
        immagine_sfuoca()
    End Sub
#End Region
#Region "nitido"
    ''' <summary>
    ''' Sharpens by pushing each pixel away from its right-hand neighbour in all four channels,
    ''' ARGB. The loops stop at Width-2 and Height-2, so x+1 always stays inside the image. The last
    ''' column and the last row are left unchanged.
    ''' </summary>
    Private Sub Sharpen()
        Try
            ProgressBar1.Value = 0
            Dim b1 As Bitmap = New Bitmap(PictureBox1.Image)
            Dim ogCol As Color
            Dim ogCol2 As Color

            Dim nR As Integer
            Dim nG As Integer
            Dim nB As Integer
            Dim nA As Integer
            Dim x As Integer
            Dim y As Integer
            ' Columns run in the outer loop and column x+1 is written only after column x. So each
            ' pixel is compared with its neighbour's original value, not an already sharpened one.
            For x = 0 To b1.Width - 2
                For y = 0 To b1.Height - 2


                    ogCol = b1.GetPixel(x, y)
                    ogCol2 = b1.GetPixel(x + 1, y)

                    ' CInt widens to Integer, so a negative difference is possible. Byte operands
                    ' alone would overflow.
                    Dim difR As Integer = CInt(ogCol.R) - ogCol2.R
                    Dim difB As Integer = CInt(ogCol.B) - ogCol2.B
                    Dim difG As Integer = CInt(ogCol.G) - ogCol2.G
                    Dim difA As Integer = CInt(ogCol.A) - ogCol2.A

                    ' Integer division truncates toward zero, so differences from -9 to 9 give no
                    ' change, and -15 gives -1.
                    nR = difR \ 10
                    nB = difB \ 10
                    nG = difG \ 10
                    nA = difA \ 10

                    ' Each channel moves away from its neighbour by a tenth of the difference.
                    ' For example, R 200 beside 150 gives 205, and beside 100 gives 210.
                    nR = nR + ogCol.R
                    nB = nB + ogCol.B
                    nG = nG + ogCol.G
                    nA = nA + ogCol.A

                    ' Clamping keeps every channel in 0 to 255, which Color.FromArgb requires or
                    ' it throws.
                    If nR > 255 Then nR = 255
                    If nR < 0 Then nR = 0

                    If nB > 255 Then nB = 255
                    If nB < 0 Then nB = 0

                    If nG > 255 Then nG = 255
                    If nG < 0 Then nG = 0

                    If nA > 255 Then nA = 255
                    If nA < 0 Then nA = 0

                    b1.SetPixel(x, y, Color.FromArgb(nA, nR, nG, nB))
                Next
                ' The bar reaches 100 on the last column the loop visits. It is reset to 0 on
                ' success and on error alike.
                ProgressBar1.Value = (x / (b1.Width - 2)) * 100
            Next

            PictureBox1.Image = b1
            AggiungiElementoCronologia(ToolStripMenuItem6.Text)
            salvato = False
            ProgressBar1.Value = 0
        Catch ex As Exception
            ProgressBar1.Value = 0
        End Try
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Sharpen()
    End Sub
    Private Sub SToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SToolStripMenuItem.Click
        Sharpen()
    End Sub
#End Region
#Region "copia immagini e incolla"
    Private Sub ToolStripButton19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        carica_clip()
    End Sub
    Private Sub copia_clipx_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles copia_clipx.Click
        carica_clip()
    End Sub

#End Region

    Private Sub rotate90_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rotate90.Click
        rote(3)
    End Sub


    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        ' Any value of figura other than 0 or 1 does nothing.
        Select Case figura
            Case 0
                oscura() 'rettangolo
            Case 1
                oscura1() 'ellisse
        End Select
    End Sub
    ''' <summary>
    ''' Paints Colore over everything outside rec by building a region of the whole image and
    ''' excluding rec. It draws straight into the displayed Image object instead of making a new
    ''' bitmap. An empty rec excludes nothing, so the whole image is filled.
    ''' </summary>
    Private Sub oscura()
        Dim imgx As Image = PictureBox1.Image
        ' The Using blocks dispose the Graphics, the Region and the brush even when drawing
        ' throws.
        Using g = Graphics.FromImage(imgx)
            Using esterno As Region = New Region(New Rectangle(0, 0, imgx.Width, imgx.Height))
                esterno.Exclude(rec)
                Using fill As Brush = New SolidBrush(Colore)
                    g.FillRegion(fill, esterno)
                End Using
            End Using
        End Using
        salvato = False
        des()
        AggiungiElementoCronologia(ToolStripMenuItem9.Text)
    End Sub

    ''' <summary>
    ''' Passes the image, rec and Colore to RitagliaEsternoEllisse and shows the bitmap it returns,
    ''' then records the step like the rectangular case.
    ''' </summary>
    Private Sub oscura1()
        Dim img As Image = PictureBox1.Image

        Dim Immagine As Bitmap
        Immagine = RitagliaEsternoEllisse(img, rec, Colore)
        PictureBox1.Image = Immagine
        salvato = False
        des()
        AggiungiElementoCronologia(ToolStripMenuItem9.Text)

    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is released only on an explicit Dispose (disposing True). Finally makes sure
        ' the base form is always disposed, even if releasing components throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
