' Image-editing commands for the main picture: colour adjustment with a live preview, resizing,
' opening by drag and drop, two-click rectangle or ellipse selection, clipboard polling and
' pasting, cutting and transparency. The working image is PictureBox1.Image, and Grafica is
' redrawn or rebuilt whenever it changes. The salvato flag decides whether replacing the image
' needs a confirmation. Selection state is kept in variabili.sel, nsel, point0/point1 and
' variabili.p0/p1, and is cleared by des. Colour adjustment needs car_p to run first, because
' car_p writes the snapshot file and builds qopia, which colori1 previews and Button3 restores.
Imports System
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports Microsoft.VisualBasic.DateAndTime

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits TrackBar1-4 to the main image through ZallaTia_IMMAGINE_RGBA and records the change
    ''' in the history. Any exception shows the lig(78) message with the exception text.
    ''' </summary>
    Private Sub colorix()
        Dim bit As Bitmap
        Dim r As Single = TrackBar1.Value, v As Single = TrackBar2.Value, b As Single = TrackBar3.Value, a As Single = TrackBar4.Value
        Try

            bit = ZallaTia_IMMAGINE_RGBA(PictureBox1.Image, r, v, b, a)
            PictureBox1.Image = bit
            PictureBox1.Refresh()
            AggiungiElementoCronologia(ColoriToolStripMenuItem.Text)
            ' The result is drawn on the old Grafica surface before that surface is disposed.
            ' Grafica is then rebuilt on the new bitmap, so later drawing lands on the image that
            ' is now shown.
            Grafica.DrawImage(bit, 0, 0)
            Grafica.Dispose()
            Grafica = Graphics.FromImage(bit)
            salvato = False
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Cancels a colour adjustment by reloading the snapshot that car_p saved in file_istantanea,
    ''' then returns to Panel5.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        PictureBox1.Image = Image.FromFile(file_istantanea)

        GroupBox2.Visible = False
        GroupBox1.Visible = False
        GroupBox3.Visible = False
        Panel4.Visible = False
        Panel5.Visible = True
    End Sub
    ''' <summary>
    ''' Preview only: PictureBox1 is left untouched, and the adjusted result goes to PictureBox3.
    ''' </summary>
    Private Sub colori1()
        Try

            ' The unadjusted copy is shown first, so it stays visible if the conversion throws.
            PictureBox3.Image = qopia
            Dim bit As Bitmap
            Dim r, v, b, a As Single
            Dim bita As Bitmap = qopia
            r = TrackBar1.Value
            v = TrackBar2.Value
            b = TrackBar3.Value
            a = TrackBar4.Value


            ' The input is qopia, which car_p built by running the same conversion with all four
            ' values at 1. Each preview therefore starts from that result rather than from
            ' PictureBox1.Image.
            bit = ZallaTia_IMMAGINE_RGBA(bita, r, v, b, a)

            PictureBox3.Image = bit
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Each of the four trackbars re-runs the preview while it is dragged.
    ''' </summary>
    Private Sub TrackBar1_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar1.Scroll
        colori1()
    End Sub

    Private Sub TrackBar2_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar2.Scroll
        colori1()
    End Sub

    Private Sub TrackBar3_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar3.Scroll
        colori1()
    End Sub

    Private Sub TrackBar4_Scroll(sender As System.Object, e As System.EventArgs) Handles TrackBar4.Scroll
        colori1()
    End Sub

    ''' <summary>
    ''' Commits with colorix, which converts PictureBox1.Image rather than the qopia preview copy,
    ''' then hides the colour panel.
    ''' </summary>
    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        colorix()
        GroupBox2.Visible = False
        GroupBox3.Visible = False
        GroupBox1.Visible = False
        Panel4.Visible = False
        Panel5.Visible = True
    End Sub

    ''' <summary>
    ''' PictureBox3 gets a reference to the same Bitmap object as PictureBox1, and errors are
    ''' ignored.
    ''' </summary>
    Public Sub parz()

        Try

            Dim bita As Bitmap = PictureBox1.Image
            PictureBox3.Image = bita

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Asks before discarding unsaved work. A dropped image file is then opened, and any other file
    ''' path is passed to impo1.
    ''' </summary>
    Private Sub picturebox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If salvato = False Then
            ' Any answer but Yes keeps the current unsaved image.
            If MsgBox(lig(88), MsgBoxStyle.YesNo) = vbYes Then
            Else
                Exit Sub
            End If
        End If
        ' Only the first dropped file is used.
        Dim AD() As String = e.Data.GetData(DataFormats.FileDrop)
        Dim estensione As String = Path.GetExtension(AD(0))
        ' The extension test is case-insensitive through UCase, so "photo.JpG" gives ".JPG" and
        ' takes the image branch.
        If UCase(estensione) <> ".BMP" And UCase(estensione) <> ".PNG" And UCase(estensione) <> ".JPEG" And UCase(estensione) <> ".TIF" And UCase(estensione) <> ".TIFF" And UCase(estensione) <> ".JPG" And UCase(estensione) <> ".GIF" Then
            impo1(AD(0))
        ElseIf AD.Length Then
            Try
                variabili.FileDaAprire = AD(0)
                APRI_F()
                ' Counts as saved, because the image matches the file on disk.
                salvato = True
                Dim bita As Image = PictureBox1.Image
                ' A new white canvas of the image's size is created. If NuovaImmagine returns
                ' False, the handler stops before w and h or the canvas drawing are updated.
                If NuovaImmagine(bita.PhysicalDimension.Width, bita.PhysicalDimension.Height, Color.White) = True Then

                    variabili.w = bita.PhysicalDimension.Width
                    variabili.h = bita.PhysicalDimension.Height
                Else
                    Exit Sub
                End If

                Grafica.DrawImage(bita, 0, 0)
                svuota()
                Me.Text = "Image CADvet - " & AD(0)
                accendi(True)

                AggiungiElementoCronologia(variabili.lig(79))
                centrax()
            Catch ex As Exception
                MessageBox.Show(lig(78), "Image CADvet", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only file drops are accepted, with the copy cursor; anything else is refused.
    ''' </summary>
    Private Sub picturebox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None

        End If
    End Sub

    Private Sub stampe_Click(sender As System.Object, e As System.EventArgs) Handles stampe.Click
        stampa.ShowDialog()
    End Sub

    ''' <summary>
    ''' Resizes the image to ridx by ridy, or to the text box values when defo is off, and replaces
    ''' the canvas with the result.
    ''' </summary>
    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Try

            ' Asking for the current size shows the lig(87) error and does nothing else.
            If ridx = variabili.w And ridy = variabili.h Then
                MessageBox.Show(lig(87), "Image CADvet", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Panel5.Visible = True
                GroupBox1.Visible = False
                Exit Sub
            End If
            If salvato = False Then
                If MsgBox(lig(88), MsgBoxStyle.YesNo) = vbYes Then
                Else
                    GroupBox1.Visible = False
                    Panel5.Visible = True
                    Exit Sub
                End If
            End If

            ' With defo set, a side left at its current size takes the other side's value. For
            ' example, w=800, h=600, ridx=800 and ridy=300 gives ridx=300.
            If defo Then
                If ridx = variabili.w Then
                    ridx = ridy

                End If
                If ridy = variabili.h Then
                    ridy = ridx

                End If

            Else
                ' Val returns 0 for non-numeric text, and the clamp below then raises it to 16.
                ridx = Val(TextBox1.Text)
                ridy = Val(TextBox2.Text)
            End If
            Dim m As Integer = ridx
            Dim x As Integer = ridy
            ' Each side is clamped to 16..4000 on its own, so 10x5000 becomes 16x4000 and
            ' 3000x5000 becomes 3000x4000.
            If m < 16 Or x < 16 Then
                m = Math.Max(m, 16)
                x = Math.Max(x, 16)
            End If
            If m > 4000 Or x > 4000 Then
                m = Math.Min(m, 4000)
                x = Math.Min(x, 4000)
            End If
            Dim bitma As Bitmap = ZallaTia_IMMAGINE_RIDIMENSIONA(PictureBox1.Image, m, x, defo)


            PictureBox1.Image = bitma
            PictureBox1.Refresh()
            AggiungiElementoCronologia(RidimensioneToolStripMenuItem.Text)
            Dim bita As Image = PictureBox1.Image
            ' The canvas is rebuilt at the resized image's actual dimensions.
            If NuovaImmagine(bita.PhysicalDimension.Width, bita.PhysicalDimension.Height, Color.White) Then
                variabili.w = bita.PhysicalDimension.Width
                variabili.h = bita.PhysicalDimension.Height
                Grafica.DrawImage(bita, 0, 0)

            Else
                Exit Sub
            End If
            svuota()
            ' Unlike opening or pasting, a resize leaves the image unsaved.
            salvato = False
            Me.Text = "Image CADvet - " & Copia.Text
            AggiungiElementoCronologia(variabili.lig(79))
            centrax()
            GroupBox2.Visible = False
            GroupBox1.Visible = False
            GroupBox3.Visible = False
            Panel4.Visible = False
            Panel5.Visible = True
        Catch ex As Exception
            GroupBox1.Visible = False
            Panel5.Visible = True
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A right click outside selection mode picks the pixel's colour into the r/v/b/a sliders and
    ''' PictureBox5.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.Click

        Try

            Dim bita As Bitmap = PictureBox1.Image

            If e.Button = Windows.Forms.MouseButtons.Right And sel = False Then

                ' Mouse coordinates are used directly as bitmap pixel coordinates. A point outside
                ' the bitmap makes GetPixel throw, and the error is swallowed.
                Colore = bita.GetPixel(e.X, e.Y)
                r.Value = Colore.R
                v.Value = Colore.G
                b.Value = Colore.B
                a.Value = Colore.A
                PictureBox5.BackColor = Colore
                COLORE_SET()


            End If
            If variabili.sel = True Then

                ' A left press in selection mode stores the press point in rect.
                If e.Button = Windows.Forms.MouseButtons.Left Then rect = e.Location


            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Drives the two-click selection through nsel: 0 waits for the first corner, 1 waits for the
    ''' second, and 2 means the selection is complete.
    ''' </summary>
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.Click
        If variabili.sel = False Then Exit Sub
        Try
            ' A right release cancels the selection through des, which resets nsel to 0.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                des()
            End If


            ' The first corner is also stored in inizio, which MouseMove uses as the fixed corner
            ' of the rubber band.
            Select Case nsel
                Case 0
                    point0 = e.Location
                    Label5.Text = Str(point0.X) & "," & Str(point0.Y)
                    inizio.X = point0.X
                    inizio.Y = point0.Y
                Case 1
                    point1 = e.Location
                    ' Whichever way the corners were clicked, point0 becomes the top left one and
                    ' point1 the bottom right one, as the selection's users take them.
                    Dim angolo As Point = point0
                    point0 = New Point(Math.Min(angolo.X, point1.X), Math.Min(angolo.Y, point1.Y))
                    point1 = New Point(Math.Max(angolo.X, point1.X), Math.Max(angolo.Y, point1.Y))
                    inizio = point0
                    Label5.Text = Str(point0.X) & "," & Str(point0.Y)


                    Label8.Text = Str(point1.X) & "," & Str(point1.Y)

                    ' The rectangle starts at point0, the top left corner, and grows right and down:
                    ' corners (100,100) and (40,60) give a 60x40 area at (40,60).
                    rec = New Rectangle(point0.X, point0.Y, Math.Abs(point1.X - point0.X), Math.Abs(point1.Y - point0.Y))
                    ' At nsel 2, MouseMove stops resizing rec and further releases match no case.
                    ' ena_menu then enables the commands that need a selection.
                    nsel = 2
                    ena_menu(True)

                    ' These copies are the corners that paste1 and cut_image read.
                    variabili.p0.X = point0.X
                    variabili.p1.X = point1.X
                    variabili.p0.Y = point0.Y
                    variabili.p1.Y = point1.Y

                    rect = e.Location
                    PictureBox1.Invalidate()


            End Select

            ' After the first corner, nsel moves to 1 and the lig(83) prompt appears in the status
            ' text and the tooltip.
            If variabili.sel = True And nsel = 0 Then
                nsel = 1
                azione.Text = Rettangolo_s.Text & variabili.lig(83)
                ToolTip1.SetToolTip(PictureBox1, azione.Text)

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub picturebox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        Try

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Tracks the pointer for the coordinate label. It also keeps the rubber-band rectangle up to
    ''' date while the second corner is pending.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove


        Try


            Dim pnt As Point = e.Location
            inizi = pnt


            Dim bita As Bitmap = PictureBox1.Image

            ' While the right button is held, the colour under the pointer is only shown, not
            ' committed.
            If e.Button = Windows.Forms.MouseButtons.Right = True Then PictureBox5.BackColor = bita.GetPixel(pnt.X, pnt.Y)


            If e.Button = Windows.Forms.MouseButtons.Right Then des()
            If variabili.sel Then

                ' The rectangle is rebuilt only when the pointer differs from inizio on both axes,
                ' so a zero-width or zero-height rec is never made.
                If Math.Abs(pnt.X - inizio.X) <> 0 And Math.Abs(pnt.Y - inizio.Y) <> 0 And nsel = 1 Then
                    ' The rectangle is normalised to its top-left corner. Inizio (100,100) with
                    ' the pointer at (40,60) gives a 60x40 rectangle at (40,60).
                    rec = New Rectangle(Math.Min(inizio.X, pnt.X), Math.Min(inizio.Y, pnt.Y), Math.Abs(pnt.X - inizio.X), Math.Abs(pnt.Y - inizio.Y))

                    rect = e.Location
                    PictureBox1.Invalidate()
                End If
            End If
            coordi.Text = Str(pnt.X) & "," & Str(pnt.Y)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' While selecting, draws the dashed outline between the stored corners. It then fills rec as a
    ''' rectangle or ellipse according to variabili.figura.
    ''' </summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint

        Try
            coordi.Text = Str(inizi.X) & "," & Str(inizi.Y)
            If variabili.sel = True Then

                Dim penn As New Pen(Color.Violet, 1)
                penn.DashStyle = Drawing2D.DashStyle.Dash

                e.Graphics.DrawRectangle(penn, point0.X, point0.Y, point1.X - point0.X, point1.Y - point0.Y)
                ' A new pen is made and disposed on every paint.
                penn.Dispose()

                Select Case variabili.figura
                    Case 0
                        e.Graphics.FillRectangle(selectbrush, rec)
                        azione.Text = Rettangolo_s.Text & variabili.lig(86)
                        ToolTip1.SetToolTip(PictureBox1, azione.Text)

                    Case 1
                        e.Graphics.FillEllipse(selectbrush, rec)
                        azione.Text = Cerchio_s.Text & variabili.lig(86)
                        ToolTip1.SetToolTip(PictureBox1, azione.Text)
                End Select


            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Clears every part of the selection state. The Refresh repaints without the outline, because
    ''' sel is already False.
    ''' </summary>
    Private Sub des()
        Try
            variabili.sel = False
            azione.Text = "....."
            ToolTip1.SetToolTip(PictureBox1, azione.Text)
            point0.X = 0
            point0.Y = 0
            point1.X = 0
            point1.Y = 0

            Label5.Text = "0,0"
            variabili.p1.X = 0
            variabili.p0.X = 0
            variabili.p1.Y = 0
            variabili.p0.Y = 0
            Label8.Text = "0,0"
            PictureBox1.Refresh()

            nsel = 0
            ena_menu(False)
        Catch ex As Exception
            ' Even if a step above throws, selection mode is still switched off.
            variabili.sel = False
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables the commands that act on a selection together. Disabling also hides
    ''' Panel4, and Panel5 is shown in both cases.
    ''' </summary>
    Private Sub ena_menu(ByVal noc As Boolean)
        Taglia.Enabled = noc
        ToolStripButton16.Enabled = noc
        ToolStripMenuItem1.Enabled = noc
        Ritaglia.Enabled = noc
        ToolStripDropDownButton1.Enabled = noc
        Testo.Enabled = noc
        ToolStripButton15.Enabled = noc
        ToolStripMenuItem9.Enabled = noc
        forma.Enabled = noc
        ToolStripButton21.Enabled = noc
        IncollaImmagineToolStripMenuItem.Enabled = noc
        If noc = False Then Panel4.Visible = False
        Panel5.Visible = True

    End Sub
    Private Sub Deseleziona_Click(sender As System.Object, e As System.EventArgs) Handles Deseleziona.Click
        des()

    End Sub

    ''' <summary>
    ''' Starts a fresh rectangle selection. des runs first, so no earlier corners or nsel value
    ''' carry over.
    ''' </summary>
    Private Sub Rettangolo_s_Click(sender As System.Object, e As System.EventArgs) Handles Rettangolo_s.Click

        des()
        variabili.p1.X = 0
        variabili.p0.X = 0
        variabili.p1.Y = 0
        variabili.p0.Y = 0

        variabili.sel = True
        variabili.figura = 0
        azione.Text = Rettangolo_s.Text & variabili.lig(82)
        ToolTip1.SetToolTip(PictureBox1, azione.Text)

    End Sub

    ''' <summary>
    ''' Same flow as the rectangle selection, with figura 1, so rec is used as the ellipse's
    ''' bounding box.
    ''' </summary>
    Private Sub Cerchio_s_Click(sender As System.Object, e As System.EventArgs) Handles Cerchio_s.Click
        des()
        variabili.sel = True
        variabili.figura = 1
        azione.Text = Cerchio_s.Text & variabili.lig(84)
        ToolTip1.SetToolTip(PictureBox1, azione.Text)

    End Sub

    Private Sub ScannerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ScannerToolStripMenuItem.Click
        ' Timer3 is switched on before the external scanner program is launched without focus.
        Timer3.Enabled = True
        Shell("Image Scanner.exe ", vbNormalNoFocus)

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try

            ' Polled on each tick so paste commands are enabled only while the clipboard holds an
            ' image. Where it gives none back (Mono, even for the program's own copy) the copy
            ' already in clipo is kept and shown, and with none there either the commands stay
            ' disabled. If another program is holding the clipboard the call throws, and the state
            ' stays as it is until the next tick.
            Dim appunti As Image = If(Clipboard.ContainsImage = True, If(Clipboard.GetImage(), clipo.Image), Nothing)
            ' All paste commands are switched on or off together, according to whether an image
            ' was found.
            If appunti IsNot Nothing Then
                PictureBox2.Image = appunti
                clipo.Image = appunti
                Incolla.Enabled = True

                Button4.Enabled = True
                svuotaAppunti.Enabled = True

                ToolStripButton12.Enabled = True
                ToolStripButton14.Enabled = True
                Exit Sub
            Else
                PictureBox2.Image = Nothing
                clipo.Image = Nothing
                Incolla.Enabled = False
                Button4.Enabled = False
                svuotaAppunti.Enabled = False
                ToolStripButton12.Enabled = False
                ToolStripButton14.Enabled = False
                Exit Sub
            End If

        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub Immagine_i_Click(sender As System.Object, e As System.EventArgs) Handles Immagine_i.Click
        paste()
    End Sub

    ''' <summary>
    ''' Replaces the whole document with the stored clipboard image, after confirming if there is
    ''' unsaved work.
    ''' </summary>
    Private Sub paste()
        If salvato = False Then
            If MsgBox(lig(88), MsgBoxStyle.YesNo) = vbYes Then
            Else
                Exit Sub
            End If
        End If
        ' New Bitmap makes a separate copy, so the edits below leave clipo.Image unchanged.
        Dim bita As Bitmap = New Bitmap(clipo.Image)

        ' The top-left pixel's colour becomes transparent everywhere. A logo on white with a white
        ' corner loses all its white pixels.
        If back_tra.Checked Then bita.MakeTransparent(bita.GetPixel(0, 0))

        PictureBox1.Image = bita

        Dim bita1 As Image = bita
        If NuovaImmagine(bita1.PhysicalDimension.Width, bita1.PhysicalDimension.Height, Color.White) Then

            variabili.w = bita1.PhysicalDimension.Width
            variabili.h = bita1.PhysicalDimension.Height
            Grafica.DrawImage(bita1, 0, 0)
        Else
            Exit Sub
        End If

        Me.Text = "Image CADvet - " & Incolla.Text

        ' A fresh paste counts as saved, as a freshly opened file does.
        salvato = True
        svuota()
        accendi(True)
        AggiungiElementoCronologia(variabili.lig(79))
        centrax()

    End Sub

    ''' <summary>
    ''' Cycles the progress bar while paste1 works: at 100 it resets to 0, then steps to 1.
    ''' </summary>
    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        If ProgressBar1.Value = 100 Then ProgressBar1.Value = 0
        ProgressBar1.Value = ProgressBar1.Value + 1
    End Sub

    ''' <summary>
    ''' With an active selection, the clipboard image goes into the selection; otherwise it replaces
    ''' the image.
    ''' </summary>
    Private Sub Button4_Click(sender As System.Object, e As System.EventArgs) Handles Button4.Click
        If variabili.sel = False Then
            paste()
        Else
            paste1()
        End If

    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        GroupBox1.Visible = False
        Panel5.Visible = True
    End Sub

    Private Sub ZoomEstensioneToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ZoomEstensioneToolStripMenuItem.Click
        Form3.Show()
    End Sub

    Private Sub r_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles r.Scroll
        COLORE_SET()
    End Sub
    ''' <summary>
    ''' Builds Colore from the alpha slider a and the r, v and b sliders, and shows it in
    ''' PictureBox5.
    ''' </summary>
    Public Sub COLORE_SET()
        Colore = Color.FromArgb(a.Value, r.Value, v.Value, b.Value)
        PictureBox5.BackColor = Colore
    End Sub

    Private Sub v_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles v.Scroll
        COLORE_SET()
    End Sub

    Private Sub b_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles b.Scroll
        COLORE_SET()
    End Sub

    Private Sub a_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles a.Scroll
        COLORE_SET()
    End Sub

    Private Sub ColoreToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ColoreToolStripMenuItem.Click
        Try

            ' Disegno and bica refer to the same bitmap as PictureBox1.Image, so every pixel of
            ' Colore becomes transparent in place.
            Disegno = PictureBox1.Image
            Dim bica As Bitmap = Disegno
            bica.MakeTransparent(Colore)

            AggiungiElementoCronologia(variabili.lig(62))
            PictureBox1.Image = Disegno
            PictureBox1.Refresh()

        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)

        End Try
    End Sub

    Private Sub PictureBox5_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox5.Click
        col()
    End Sub
    ''' <summary>
    ''' Works like colorix, but takes its values from the r/v/b/a colour sliders instead of
    ''' TrackBar1-4.
    ''' </summary>
    Private Sub col()
        Try


            Dim bita As Bitmap = ZallaTia_IMMAGINE_RGBA(PictureBox1.Image, r.Value, v.Value, b.Value, a.Value)

            PictureBox1.Image = bita
            PictureBox1.Refresh()
            AggiungiElementoCronologia(ColoriToolStripMenuItem.Text)
            Grafica.DrawImage(bita, 0, 0)
            Grafica.Dispose()
            Grafica = Graphics.FromImage(bita)
            salvato = False
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        paste1()
    End Sub

    ''' <summary>
    ''' Scales the clipboard image to the selection and merges it into the main image at the
    ''' selection's top-left corner.
    ''' </summary>
    Private Sub paste1()
        Try
            Dim colo As Color = fondo_colore
            ' Only a zero width is rejected here.
            If variabili.p1.X - variabili.p0.X = 0 Then
                Exit Sub
            Else
                azione.Text = ToolStripMenuItem1.Text & " ...."
                ToolTip1.SetToolTip(PictureBox1, azione.Text)

                ' Clipboard polling stops, so clipo cannot change mid-merge, and Timer2 animates
                ' the progress bar.
                Timer1.Enabled = False
                Timer2.Enabled = True
                ' nobi is cleared first, and the merged result in bmp_o is shown only if nobi is
                ' still False after ZallaTia_attaccax.
                variabili.nobi = False

                ' bita1 is clipo.Image itself, so the MakeTransparent call below changes the
                ' stored clipboard copy. It uses fondo_colore, whereas paste uses the colour of
                ' pixel (0,0).
                Dim bita1 As Bitmap = clipo.Image
                Dim bita2 As Bitmap = PictureBox1.Image
                Dim l0 As Integer = variabili.p0.X
                Dim t0 As Integer = variabili.p0.Y
                Dim bw As Integer = variabili.w
                Dim bh As Integer = variabili.h
                MessageBox.Show(ToolStripMenuItem1.Text & " .... OK...")
                If back_tra.Checked Then bita1.MakeTransparent(colo)
                ' A selection from (40,60) to (100,100) scales the clipboard image to 60x40.
                Dim biti As Bitmap = ZallaTia_IMMAGINE_RIDIMENSIONA(bita1, Math.Abs(variabili.p1.X - variabili.p0.X), Math.Abs(variabili.p1.Y - variabili.p0.Y), variabili.defo1)
                ' All-zero bounds, as in Imma_Trasparente's whole-image case, apply opacity opc1
                ' to the scaled image.
                If tra_copy Then biti = traspa1(biti, 0, 0, 0, 0, opc1)
                ZallaTia_attaccax(bita2, biti, variabili.p0.X, variabili.p0.Y, 30)
                If variabili.nobi = False Then
                    ' w and h are restored from the values saved before the merge.
                    variabili.h = bh
                    variabili.w = bw
                    PictureBox1.Image = variabili.bmp_o
                    PictureBox1.Refresh()
                    AggiungiElementoCronologia(ToolStripMenuItem1.Text)
                    Dim bita As Image = PictureBox1.Image
                    Grafica.DrawImage(bita, 0, 0)
                    Grafica.Dispose()
                    Grafica = Graphics.FromImage(bita)
                    salvato = False
                End If
                ' nofai runs on both success and failure, clearing the selection and restarting
                ' clipboard polling.
                nofai()
            End If
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)

            nofai()
        End Try
    End Sub


    ''' <summary>
    ''' Ends a paste or cut: the selection is cleared, Timer2 stops, Timer1 restarts and the
    ''' progress bar returns to 0.
    ''' </summary>
    Private Sub nofai()
        des()
        Timer2.Enabled = False
        Timer1.Enabled = True
        ProgressBar1.Value = 0
        azione.Text = " ...."
        ToolTip1.SetToolTip(PictureBox1, azione.Text)
    End Sub


    Private Sub OpzioniColoriToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OpzioniColoriToolStripMenuItem.Click
        car_p()


    End Sub

    ''' <summary>
    ''' Opens colour adjustment by saving the current image as a PNG snapshot for Button3 to
    ''' restore. It then resets TrackBar1-4 to 1 and builds the qopia preview base.
    ''' </summary>
    Private Sub car_p()
        Try

            ' p_n goes up on each call, so each snapshot gets a new name. Str puts a space before
            ' a positive number: p_n = 3 appends " 3rule.png".
            file_istantanea = variabili.passaggi & Str(p_n) & "rule.png"
            PictureBox1.Image.Save(file_istantanea, System.Drawing.Imaging.ImageFormat.Png)
            p_n += 1
            TrackBar1.Value = 1
            TrackBar2.Value = 1
            TrackBar3.Value = 1
            TrackBar4.Value = 1
            Dim bita As Bitmap = PictureBox1.Image
            Dim r, v, b, a As Single
            PictureBox3.Image = PictureBox1.Image

            r = TrackBar1.Value
            v = TrackBar2.Value
            b = TrackBar3.Value
            a = TrackBar4.Value
            qopia = ZallaTia_IMMAGINE_RGBA(bita, r, v, b, a)

            PictureBox3.Image = qopia

            GroupBox2.Visible = True
            GroupBox1.Visible = False
            GroupBox3.Visible = False
            Panel4.Visible = False
            Panel5.Visible = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ColoraImmagineToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ColoraImmagineToolStripMenuItem.Click
        col()
    End Sub

    ''' <summary>
    ''' Applies opacity variabili.opc with traspa1, either to the selection's bounds or to the whole
    ''' image through all-zero bounds, then clears the selection.
    ''' </summary>
    Private Sub Imma_Trasparente()

        Try

            Dim bita As Bitmap
            If variabili.sel = True Then
                ' The bounds run from inizio to inizio plus rec's size.
                bita = traspa1(PictureBox1.Image, inizio.X, inizio.Y, inizio.X + rec.Width, inizio.Y + rec.Height, variabili.opc)
            Else
                bita = traspa1(PictureBox1.Image, 0, 0, 0, 0, variabili.opc)
            End If
            PictureBox1.Image = bita
            PictureBox1.Refresh()
            AggiungiElementoCronologia(ToolStripMenuItem3.Text)
            salvato = False
            des()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Taglia_Click(sender As System.Object, e As System.EventArgs) Handles Taglia.Click

        cut_image()


    End Sub

    ''' <summary>
    ''' Redraws the image onto the canvas and fills the selected rectangle or ellipse with brush_s.
    ''' PictureBox1 then shows Disegno.
    ''' </summary>
    Private Sub cut_image()
        Try
            Dim rett As New Rectangle(variabili.p0.X, variabili.p0.Y, Math.Abs(variabili.p1.X - variabili.p0.X), Math.Abs(variabili.p1.Y - variabili.p0.Y))

            Dim bita As Bitmap = Disegno

            ' The canvas is set to Disegno's own width and height before the image is redrawn,
            ' scaled to that size.
            ModificaDimensioni(bita.Width, bita.Height)

            Grafica.DrawImage(PictureBox1.Image, 0, 0, Disegno.Width, Disegno.Height)
            Select Case variabili.figura

                Case 0

                    Grafica.FillRectangle(brush_s, rett)

                Case 1

                    Grafica.FillEllipse(brush_s, rett)

            End Select
            PictureBox1.Image = Disegno
            AggiungiElementoCronologia(Taglia.Text)
            ' eliminare adds a second history entry, lig(81), after the cut's own entry.
            eliminare()
            nofai()


        Catch ex As Exception

        End Try
    End Sub
    Private Sub eliminare()

        Try

            AggiungiElementoCronologia(variabili.lig(81))
            PictureBox1.Image = Disegno
            PictureBox1.Refresh()
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the whole image or only the selection, and clears the selection in both cases.
    ''' </summary>
    Private Sub Copia_Click(sender As System.Object, e As System.EventArgs) Handles Copia.Click
        If variabili.sel = False Then
            copiatutto()
        Else
            copiaporzione()
        End If
        des()
    End Sub

End Class
