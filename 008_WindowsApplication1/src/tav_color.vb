' Lets the user recolour a copy of the main window's picture. The user picks a source colour by
' clicking or dragging over the image, sets a replacement colour and opacity, then applies
' replace, tint, filter or flood-fill steps, each of which puts a new bitmap in col_pic. Before
' each step, anul stores the current image in the undo box, and caricaundo restores it from there
' (or from the file filegen once met is set). A polygon mode, switched by dispoly, collects
' clicked points, previews them in col_pic_Paint, and then oscura paints everything outside the
' shape. Button3 hands the result back to Form1.PictureBox1, while Button4 closes without doing
' so.
Imports System.Drawing.Drawing2D
Public Class tav_color
    ''' <summary>
    ''' Closed shape rebuilt by col_pic_Paint from polyPoints and excluded from the fill region in
    ''' oscura.
    ''' </summary>
    Dim poligonoPrincipale As New Drawing2D.GraphicsPath

    ''' <summary>
    ''' Vertices in click order; DrawLines joins them in this order, and a closed shape needs at
    ''' least three.
    ''' </summary>
    Dim polyPoints As New List(Of Point)
    Dim poli As New Region
    ''' <summary>
    ''' Set by a right click once three or more points exist; tells col_pic_Paint to fill path and
    ''' rebuild poligonoPrincipale.
    ''' </summary>
    Private isDrawing As Boolean = False
    Dim path As Drawing2D.GraphicsPath
    ''' <summary>
    ''' True while in polygon mode; the mouse handlers then collect points instead of sampling
    ''' colours.
    ''' </summary>
    Dim dispoly As Boolean
    ''' <summary>
    ''' Source colour that the replace, filter and flood-fill steps look for.
    ''' </summary>
    Dim colo As Color
    Dim tempColor As Color
    ''' <summary>
    ''' Replacement colour; regola keeps its alpha equal to opc2.
    ''' </summary>
    Dim colo_new As Color
    ''' <summary>
    ''' Filled by the hover latch in col_pic_MouseMove; Label6_Click and Button9 copy it into colo.
    ''' </summary>
    Dim colox As Color 'colore per input conversione
    Dim opc2 As Integer 'opacita
    ''' <summary>
    ''' Latch: once a hovered colour is caught into colox, further hovering does not overwrite it
    ''' until a left or right drag or Button2 reopens it.
    ''' </summary>
    Dim acchia As Boolean
    ''' <summary>
    ''' Last mouse-down point outside polygon mode; PictureBox4 uses it as the flood-fill seed.
    ''' </summary>
    Dim punto As Point
    Dim Curwidth1 As Integer
    Dim Curheight1 As Integer
    ''' <summary>
    ''' Set once a polygon is applied; from then on Button4 and caricaundo reload the undo image
    ''' from filegen.
    ''' </summary>
    Dim met As Boolean
    Sub New()
        ' Read before InitializeComponent, so these hold the form size before the designer values
        ' apply; the Resize handler treats them as the previous size.
        Curwidth1 = Me.Width
        Curheight1 = Me.Height

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Samples the pixel under the cursor on every move. A point outside the bitmap makes GetPixel
    ''' throw, and the empty Catch drops it, so the swatches simply stop updating past the image
    ''' edge.
    ''' </summary>
    Private Sub col_pic_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles col_pic.MouseMove
        Try
            If dispoly = False Then
                Dim p As Point = e.Location
                Dim trgtBMP As Bitmap = CType(col_pic.Image, Bitmap)
                tempColor = trgtBMP.GetPixel(p.X, p.Y)
                Label1.BackColor = tempColor 'sfondo label per colore corrente in click
                Label1.Refresh()
                ' Latches only a pixel that has some alpha, differs from the replacement colour,
                ' and arrives while the latch is open. For example, a fully transparent pixel (A =
                ' 0) is never caught.
                If tempColor.A > 0 And tempColor <> colo_new And acchia = False Then
                    acchia = True
                    colox = tempColor 'assegna il colore qundo il mouse raggiunge un click
                    Label6.BackColor = tempColor
                    Label6.Refresh()
                End If


                ' A left drag updates the source colour continuously and reopens the latch, so the
                ' next hover can catch a new colox.
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    Dim p1 As Point = e.Location
                    Dim trgtBMP1 As Bitmap = CType(col_pic.Image, Bitmap)
                    colo = trgtBMP1.GetPixel(p1.X, p1.Y)
                    Label16.BackColor = colo
                    Label3.BackColor = colo
                    Label6.BackColor = colo_new
                    colox = colo
                    acchia = False
                End If
                ' A right drag resets Label6 to the replacement swatch (Label2 mirrors colo_new)
                ' and reopens the latch.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Label6.BackColor = Label2.BackColor
                    acchia = False
                Else
                    Label6.Refresh()
                End If

            ElseIf dispoly = True Then
                Exit Sub
            End If
        Catch ex As Exception

        End Try


    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Cancel path: only after a polygon has been applied (met) is Form1's picture replaced,
        ' and then with the undo image.
        faix = False
        col_pic.Region = Nothing
        If met = True Then
            If My.Computer.FileSystem.FileExists(filegen) = True Then
                undo.Image = LoadImageUnlocked(filegen)
            End If
            Form1.PictureBox1.Image = undo.Image
        End If
        Form1.PictureBox1.Invalidate()
        undo.Dispose()
        PictureBox2.Dispose()
        Me.Close()
    End Sub

    Private Sub tav_color_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        faix = False
        ' copy_salva and tav run before col_pic receives an image. anul runs last, so the first
        ' undo snapshot is the opening picture.
        copy_salva()
        tav()
        ' opc2 is set before colo_new is built, so the replacement colour starts as opaque white.
        opc2 = 255
        topy.Value = 255
        colo_new = Color.FromArgb(opc2, 255, 255, 255)

        ' This assigns the same Image object, not a copy. Drawing into it in place would also
        ' change the main picture until a step assigns a new bitmap.
        col_pic.Image = Form1.PictureBox1.Image
        nton.Value = numer
        regola()
        refre()

        anul()
        ToolTip1.SetToolTip(nton, lig(312))
        ToolTip1.SetToolTip(topy, lig(313))
        Label6.Text = lig(310)
        Label1.Text = lig(311)

        centraxx()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        faix = True
        ' Apply path: Form1 receives whatever bitmap col_pic holds now.
        Form1.PictureBox1.Image = col_pic.Image
        undo.Dispose()
        PictureBox2.Dispose()
        Me.Close()
    End Sub
    ''' <summary>
    ''' This keeps a reference to the same bitmap, not a copy. A step that draws into the bitmap in
    ''' place (oscura) changes the snapshot too. Only steps that assign a new bitmap to
    ''' col_pic.Image leave the snapshot intact.
    ''' </summary>
    Private Sub anul()
        undo.Image = col_pic.Image
    End Sub

    ''' <summary>
    ''' Replaces the source colour with colo_new. c_color holds one element, so the loop runs once.
    ''' With a selection (sel), the area runs from finizio to finizio plus trec; for example,
    ''' finizio (10,20) with trec 30x40 passes 10,20,40,60.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        anul()
        acchia = False
        Label6.BackColor = Label2.BackColor
        c_color = Nothing
        Dim b As Bitmap = col_pic.Image
        ' ReDim Preserve on an array that is Nothing creates a new one-element array.
        ReDim Preserve c_color(0)
        c_color(0) = colo
        For Each cx As Color In c_color
            If sel Then
                b = cambia_colore(col_pic.Image, finizio.X, finizio.Y, finizio.X + trec.Width, finizio.Y + trec.Height, cx, colo_new, opc2)
            Else
                b = cambia_colore(col_pic.Image, 0, 0, 0, 0, cx, colo_new, opc2)
            End If
        Next
        c_color = Nothing
        ' Resets pro after the step.
        pro.Value = 0
        col_pic.Image = b
        refre()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' regola then overwrites the picked colour's alpha with the current opc2.
        If FinestraTavolozza.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label2.BackColor = FinestraTavolozza.Color
            Label13.BackColor = FinestraTavolozza.Color
            Label14.BackColor = FinestraTavolozza.Color
            colo_new = FinestraTavolozza.Color
            regola()
        End If

    End Sub

    Private Sub Label2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.Click
        If FinestraTavolozza.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Label2.BackColor = FinestraTavolozza.Color
            Label13.BackColor = FinestraTavolozza.Color
            Label14.BackColor = FinestraTavolozza.Color
            colo_new = FinestraTavolozza.Color
            Label17.BackColor = colo_new
            regola()
        End If
    End Sub
    ''' <summary>
    ''' PictureBox2 shows the same image object as col_pic, as a preview.
    ''' </summary>
    Private Sub refre()
        col_pic.Invalidate()
        PictureBox2.Image = col_pic.Image
        PictureBox2.Invalidate()
    End Sub
    Private Sub regola()
        ' Keeps RGB and swaps in the opacity. For example, opc2 = 128 with colo_new (255,0,0)
        ' gives ARGB (128,255,0,0).
        colo_new = Color.FromArgb(opc2, colo_new.R, colo_new.G, colo_new.B)
        Label2.BackColor = colo_new
        Label13.BackColor = colo_new
        Label14.BackColor = colo_new
        Label17.BackColor = colo_new
    End Sub

    Private Sub topy_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles topy.Scroll
        ' Only stores the value. colo_new keeps its old alpha until regola next runs, while steps
        ' that take opc2 as an argument see the new value at once.
        opc2 = topy.Value

    End Sub

    ''' <summary>
    ''' Same flow as Button2 but calls cambia_colore0, and it leaves the hover latch and Label6
    ''' untouched.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        anul()
        c_color = Nothing
        Dim b As Bitmap = col_pic.Image
        ReDim Preserve c_color(0)
        c_color(0) = colo

        For Each cx As Color In c_color
            If sel Then
                b = cambia_colore0(col_pic.Image, finizio.X, finizio.Y, finizio.X + trec.Width, finizio.Y + trec.Height, cx, colo_new, opc2)
            Else
                b = cambia_colore0(col_pic.Image, 0, 0, 0, 0, cx, colo_new, opc2)
            End If
        Next
        c_color = Nothing
        pro.Value = 0
        col_pic.Image = b

        refre()
    End Sub
    Private Sub caricaundo()
        col_pic.Region = Nothing
        ' With met set, undo is first reloaded from filegen. After that, col_pic and PictureBox2
        ' share undo's image object.
        If met = True Then
            If My.Computer.FileSystem.FileExists(filegen) = True Then
                undo.Image = LoadImageUnlocked(filegen)
            End If
        End If

        undo.Invalidate()
        col_pic.Image = undo.Image
        PictureBox2.Image = undo.Image
        col_pic.Invalidate()
        PictureBox2.Invalidate()

    End Sub


    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        caricaundo()
    End Sub

    Private Sub undo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles undo.Click
        caricaundo()
    End Sub

    Private Sub nton_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles nton.Scroll
        ' Stored in numer, which Load reads back into nton.
        numer = nton.Value
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Makes the replacement colour the new source colour, alpha included.
        colo = colo_new
        Label3.BackColor = colo_new
        Label16.BackColor = colo_new
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' The reverse of Button7. regola is not called, so colo's own alpha is kept rather than
        ' opc2.
        colo_new = colo
        Label2.BackColor = colo_new
        Label13.BackColor = colo_new
        Label14.BackColor = colo_new
        Label17.BackColor = colo_new
    End Sub

    Private Sub Label6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.Click
        ' Commits the latched hover colour as the source colour.
        Label3.BackColor = colox
        colo = colox
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Label3.BackColor = colox
        colo = colox
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        anul()
        ' New Bitmap copies the image, so the snapshot taken by anul still holds the unchanged
        ' picture.
        Dim bmp As Bitmap = New Bitmap(col_pic.Image)
        Dim c2 As Color = colo_new
        bmp = IngAC_IMMAGINE_RGBAx(bmp, c2.R, c2.G, c2.B, c2.A)

        col_pic.Image = bmp
        refre()
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        anul()
        ' Strength is the slider value over 10; for example, 15 gives 1.5. opcx scales opacity to
        ' 0–1; for example, 128 gives about 0.502.
        Dim valmod As Single = CSng(TrackBar1.Value / 10)
        Dim temp As Bitmap = CType(col_pic.Image, Bitmap)
        Dim opcx As Single = CSng(opc2 / 255)
        Dim exp1 As Color = colo
        Dim ros, verd, bluu As Single
        ' Only a strictly dominant channel of colo receives the strength, and all three do when R
        ' = G = B. With a tie for the maximum, such as (200,200,50), no branch matches and every
        ' factor stays 0.
        If exp1.R > exp1.G And exp1.R > exp1.B Then
            ros = valmod
        End If
        If exp1.G > exp1.R And exp1.G > exp1.B Then
            verd = valmod
        End If
        If exp1.B > exp1.R And exp1.B > exp1.G Then
            bluu = valmod
        End If
        If exp1.B = exp1.R And exp1.B = exp1.G Then
            bluu = valmod : verd = valmod : ros = valmod
        End If
        temp = ApplicaFiltroColore2(temp, ros, verd, bluu, opcx)

        col_pic.Image = temp
        refre()
    End Sub

    Private Sub tav_color_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dim rh As Double = (Me.Height - Curheight1) / Curheight1
        Dim rw As Double = (Me.Width - Curwidth1) / Curwidth1

        Curheight1 = Me.Height
        Curwidth1 = Me.Width
        ' Panel1 takes the width left over by Panel3 and Panel4 and the full form height, then the
        ' picture is re-centred.
        Panel1.Width = Me.Width - (Panel3.Width + Panel4.Width)
        Panel1.Height = Me.Height
        centraxx()
    End Sub

    ''' <summary>
    ''' Centres col_pic in Panel1 when it fits, otherwise pins it at 0 so scrolling reaches every
    ''' edge. For example, a panel 800 wide with col_pic 500 wide gives Left = 150.
    ''' </summary>
    Sub centraxx()
        If Panel1.Width > col_pic.Width Then
            col_pic.Left = (Panel1.Width / 2) - (col_pic.Width / 2)
        Else
            col_pic.Left = 0
        End If
        If Panel1.Height > col_pic.Height Then
            col_pic.Top = (Panel1.Height / 2) - (col_pic.Height / 2)
        Else
            col_pic.Top = 0
        End If

        ' Scroll extent matches the picture box, so scroll bars appear only when it is larger than
        ' the panel.
        Panel1.AutoScrollMinSize = New Size(col_pic.Width, col_pic.Height)
        col_pic.Visible = True
    End Sub

    ''' <summary>
    ''' Same channel choice as Button11, but based on colo_new and ApplicaFiltroColore. It runs on
    ''' every scroll tick and calls anul each time, so undo goes back only one tick.
    ''' </summary>
    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        anul()
        Dim valmod As Single = CSng(TrackBar1.Value / 10)
        Dim temp As Bitmap = CType(col_pic.Image, Bitmap)
        Dim ros, verd, bluu, opcx As Single
        opcx = CSng(opc2 / 255)
        Dim exp1 As Color = colo_new
        If exp1.R > exp1.G And exp1.R > exp1.B Then
            ros = valmod
        End If
        If exp1.G > exp1.R And exp1.G > exp1.B Then
            verd = valmod
        End If
        If exp1.B > exp1.R And exp1.B > exp1.G Then
            bluu = valmod
        End If
        If exp1.B = exp1.R And exp1.B = exp1.G Then
            bluu = valmod : verd = valmod : ros = valmod
        End If
        temp = ApplicaFiltroColore(temp, ros, verd, bluu, opcx)

        col_pic.Image = temp
        refre()
    End Sub

    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        anul()
        ' Fills on a copy from the last clicked point. If colo no longer matches the pixel at
        ' punto (for example, after Button7), FloodFill returns without changes.
        Dim temp As Bitmap = New Bitmap(col_pic.Image)
        FloodFill(temp, punto.X, punto.Y, colo, colo_new)
        pro.Value = 0

        col_pic.Image = temp
        refre()
    End Sub
    ''' <summary>
    ''' Breadth-first 4-connected fill that matches exact ARGB values. Bounds are checked when a
    ''' point is dequeued, not when it is enqueued. A pixel may be queued more than once, but after
    ''' it is recoloured later copies fail the match.
    ''' </summary>
    Sub FloodFill(ByVal bmp As Bitmap, ByVal x As Integer, ByVal y As Integer, _
        ByVal targetColor As Color, _
        ByVal replacementColor As Color)
        ' If the two colours were equal, recoloured pixels would still match and the queue would
        ' never drain.
        If targetColor.ToArgb = replacementColor.ToArgb Then
            Exit Sub
        End If
        ' The seed must already be the target colour. A seed outside the bitmap makes GetPixel
        ' throw to the caller.
        If bmp.GetPixel(x, y).ToArgb <> targetColor.ToArgb Then
            Exit Sub
        End If
        Dim pixels As New Queue(Of Point)
        pixels.Enqueue(New Point(x, y))
        While pixels.Count > 0
            Dim current As Point = pixels.Dequeue
            If (((current.X >= 0) _
             AndAlso (current.X < bmp.Width)) _
             AndAlso (current.Y >= 0)) _
             AndAlso (current.Y < bmp.Height) Then
                If bmp.GetPixel(current.X, current.Y).ToArgb = _
                   targetColor.ToArgb Then
                    ' The pixel is recoloured before its neighbours are queued, which is what
                    ' stops revisits.
                    bmp.SetPixel(current.X, current.Y, replacementColor)
                    pixels.Enqueue(New Point(current.X + 1, current.Y))
                    pixels.Enqueue(New Point(current.X - 1, current.Y))
                    pixels.Enqueue(New Point(current.X, current.Y + 1))
                    pixels.Enqueue(New Point(current.X, current.Y - 1))
                End If
            End If
        End While
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' met is set before close_poly, so later cancels and undos reload from filegen.
        met = True
        close_poly()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Snapshots first. A second press while polygon mode is already on does nothing.
        anul()
        If dispoly = False Then
            dispoly = True
        Else
            Exit Sub
        End If
        spento(False)
    End Sub
    ''' <summary>
    ''' acceso = False enters polygon mode. It disables the colour tools and enables Button14 to
    ''' cancel.
    ''' </summary>
    Private Sub spento(ByVal acceso As Boolean)
        Button2.Enabled = acceso
        Button5.Enabled = acceso
        Button10.Enabled = acceso
        Button11.Enabled = acceso
        TrackBar1.Enabled = acceso
        PictureBox4.Enabled = acceso
        Dim cc As Boolean
        If acceso = False Then
            cc = True
        Else
            cc = False
        End If
        ' Button13 is disabled in both modes; only col_pic_Paint enables it, after a closed shape
        ' has been painted.
        Button13.Enabled = False
        Button14.Enabled = cc

    End Sub
    Private Sub close_poly()
        ' oscura must run first because it reads poligonoPrincipale. The buttons hidden below stop
        ' polygon mode from being entered again in this form.
        oscura()
        polyPoints.Clear()
        path = Nothing
        isDrawing = False
        dispoly = False
        poligonoPrincipale.Dispose()
        spento(True)
        refre()
        Button12.Visible = False
        Button13.Visible = False
        Button14.Visible = False
    End Sub

    Private Sub col_pic_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles col_pic.MouseDown
        Try
            If dispoly = False Then
                ' Outside polygon mode every press records the point; a left press also makes that
                ' pixel the source colour and shows its HSB values.
                punto = e.Location
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    Dim p As Point = e.Location
                    Dim bmp As Bitmap = CType(col_pic.Image, Bitmap)

                    colo = bmp.GetPixel(p.X, p.Y)
                    Label3.BackColor = colo
                    Label4.Text = "Saturation:" & colo.GetSaturation()
                    Label5.Text = "Brightness:" & colo.GetBrightness
                    Label11.Text = "Hue:" & colo.GetHue
                    Label12.BackColor = colo
                    Label16.BackColor = colo
                End If
            ElseIf dispoly = True Then
                If e.Button = MouseButtons.Left Then
                    polyPoints.Add(e.Location)
                    col_pic.Invalidate()
                ElseIf e.Button = MouseButtons.Right Then
                    ' At least three points are needed for a polygon; with two, a right click is
                    ' ignored. Each qualifying right click rebuilds path from all current points.
                    If polyPoints.Count > 2 Then
                        isDrawing = True
                        path = New Drawing2D.GraphicsPath()
                        path.AddPolygon(polyPoints.ToArray())
                        col_pic.Invalidate()
                    End If
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Draws only the overlay, on top of the image, while dispoly is on: a red open outline, plus a
    ''' translucent blue fill once the shape is closed.
    ''' </summary>
    Private Sub col_pic_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles col_pic.Paint
        Try
            If Not dispoly = True Then
                Exit Sub
            End If
            e.Graphics.SmoothingMode = _
                Drawing2D.SmoothingMode.AntiAlias
            ' If only one point, we can't draw anything or fill anything
            If polyPoints.Count > 1 Then
                ' draw the polygon perimeter as we go (in red)
                Using pn As Pen = New Pen(Color.Red, 1)

                    e.Graphics.DrawLines(pn, polyPoints.ToArray())
                End Using
            End If
            If isDrawing AndAlso path IsNot Nothing Then
                Using brush As SolidBrush = New SolidBrush _
                        (Color.FromArgb(50, Color.Blue))

                    e.Graphics.FillPath(brush, path)
                    ' This runs on every repaint while isDrawing is set, so poligonoPrincipale is
                    ' emptied first: it holds the shape shown, once (two copies cancel out under the
                    ' alternate fill), and no polygon cancelled before it.
                    poligonoPrincipale.Reset()
                    poligonoPrincipale.AddPolygon(polyPoints.ToArray)
                    ' Apply becomes possible only once a closed shape has actually been painted.
                    Button13.Enabled = True
                End Using
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Draws straight into col_pic's current image object. The region is the full image rectangle
    ''' minus the polygon, so for a triangle on a 400x300 image every pixel outside the triangle is
    ''' painted with colo_new, blended according to its alpha.
    ''' </summary>
    Private Sub oscura()
        Try
            Dim img As Image = col_pic.Image
            Using g As Graphics = Graphics.FromImage(img)
                g.SmoothingMode = _
                    Drawing2D.SmoothingMode.AntiAlias
                ' First, we create a rectangle matching the image dimensions
                Dim rec As Rectangle = _
                    New Rectangle(0, 0, img.Width, img.Height)
                ' Now, we create a Region composed of that rectangle and 
                ' exclude our polygon path from that region.
                ' This Region now represents everything except our polygon.
                Using rzone As New Region(rec)
                    rzone.Exclude(poligonoPrincipale)
                    ' Finally, we fill the visible region using the desired colour
                    Using fillBrush As SolidBrush = New SolidBrush(colo_new)
                        g.SmoothingMode = _
                            Drawing2D.SmoothingMode.AntiAlias
                        g.FillRegion(fillBrush, rzone)
                    End Using
                End Using
            End Using
            poligonoPrincipale.Dispose()
        Catch ex As Exception
            ' Any drawing error is reported with the lig(78) text as a prefix.
            MessageBox.Show(lig(78) & ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Cancels the polygon but leaves Button12 visible, so the mode can start again.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        polyPoints.Clear()
        path = Nothing
        isDrawing = False

        ' The repaint runs after dispoly is cleared below, so col_pic_Paint exits early and the
        ' outline disappears.
        col_pic.Invalidate()
        dispoly = False
        spento(True)
        anul()
    End Sub
End Class
