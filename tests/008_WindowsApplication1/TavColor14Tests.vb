Imports System.Reflection
Imports System.Runtime.ExceptionServices

''' <summary>
''' Issue 14's jobs of 008's colour table (tav_color), opened from Form1 as the program does and driven as the user
''' drives it: the pointer on the image, the buttons, the palette.
''' </summary>
Public Class TavColor14Tests

    ''' <summary>Form1 with this image file opened through the menu.</summary>
    Private Function Apri(img As String) As Form1
        Dim f = Avvia()
        Using d As New Dialogs(img)
            d.Answers.Enqueue(DialogResult.Yes)
            Clic(f, "Apri")
        End Using
        Return f
    End Function

    ''' <summary>A 9 x 3 image file: red, blue and red stripes, three pixels wide.</summary>
    Private Function Strisce() As String
        Dim percorso = Path.Combine(Cartella, "strisce.png")
        Using b As New Bitmap(9, 3)
            For x = 0 To 8
                For y = 0 To 2
                    b.SetPixel(x, y, If(x \ 3 = 1, Color.Blue, Color.Red))
                Next
            Next
            b.Save(percorso, Imaging.ImageFormat.Png)
        End Using
        Return percorso
    End Function

    ''' <summary>
    ''' Opens the colour table from Form1's item (the toolbar's by default) and does the user's steps in it while it
    ''' is shown; the palette, when asked, answers with the colour set in it (OK). Ends with Esci if the steps did not
    ''' close it. A failure in the steps is thrown here.
    ''' </summary>
    Private Sub Tavola(f As Form1, passi As Action(Of tav_color), Optional voce As String = "SostituireColoreToolStripMenuItem")
        Dim t As tav_color = Nothing, errore As ExceptionDispatchInfo = Nothing
        Using New Dialogs() With {.OnOther = Sub(w)
                                                 If TypeOf w IsNot tav_color Then
                                                     Premi(w, "OK")
                                                 ElseIf t Is Nothing Then
                                                     t = w
                                                     w.BeginInvoke(New Action(Sub()
                                                                                  Try
                                                                                      passi(t)
                                                                                  Catch ex As Exception
                                                                                      errore = ExceptionDispatchInfo.Capture(ex)
                                                                                  End Try
                                                                                  If t.Visible Then Clic(t, "Button4")
                                                                              End Sub))
                                                 End If
                                             End Sub}
            Clic(f, voce)
        End Using
        Assert.NotNull(t)
        errore?.Throw()
    End Sub

    ''' <summary>A mouse event of the user (OnMouseDown, OnMouseMove, OnClick) on a control at (x, y).</summary>
    Private Sub Mouse(c As Control, evento As String, Optional x As Integer = 0, Optional y As Integer = 0, Optional tasto As MouseButtons = MouseButtons.Left)
        c.GetType().GetMethod(evento, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(c, {New MouseEventArgs(tasto, 1, x, y, 0)})
    End Sub

    ''' <summary>The palette's answer: the colour the user picks in it.</summary>
    Private Sub Tavolozza(t As tav_color, colore As Color)
        Campo(t, "FinestraTavolozza").Color = colore
        Clic(t, "Button1")
    End Sub

    <Fact>
    Public Sub PickAColourFromTheTable()
        Dim f = Apri(Immagine("scegli.png"))
        Tavola(f, Sub(t)
                      Dim immagine As PictureBox = Campo(t, "col_pic")
                      Assert.Same(Campo(f, "PictureBox1").Image, immagine.Image)
                      Assert.Equal(Lig(168), Campo(t, "Button2").Text)
                      ' Under the pointer, and the first colour it meets kept as the chosen one.
                      Mouse(immagine, "OnMouseMove", 1, 3, MouseButtons.None)
                      Mouse(immagine, "OnMouseMove", 6, 3, MouseButtons.None)
                      Assert.Equal(Color.Blue.ToArgb(), Campo(t, "Label1").BackColor.ToArgb())
                      Assert.Equal(Color.Red.ToArgb(), Campo(t, "Label6").BackColor.ToArgb())
                      ' A click takes the colour to replace; the chosen one can take its place.
                      Mouse(immagine, "OnMouseDown", 2, 0)
                      Assert.Equal(Color.Lime.ToArgb(), Campo(t, "Label3").BackColor.ToArgb())
                      Assert.Equal("Hue:120", Campo(t, "Label11").Text)
                      Clic(t, "Button9")
                      Assert.Equal(Color.Red.ToArgb(), Campo(t, "Label3").BackColor.ToArgb())
                      ' The new colour from the palette, at the opacity of its slider; the two can be swapped.
                      Campo(t, "topy").Value = 128
                      Mouse(Campo(t, "topy"), "OnScroll")
                      Tavolozza(t, Color.Yellow)
                      Assert.Equal(Color.FromArgb(128, Color.Yellow), Campo(t, "Label2").BackColor)
                      Clic(t, "Button8")
                      Assert.Equal(Color.Red.ToArgb(), Campo(t, "Label2").BackColor.ToArgb())
                  End Sub)
    End Sub

    <Fact>
    Public Sub FloodFillFromTheClickedPoint()
        Dim f = Apri(Strisce())
        Tavola(f, Sub(t)
                      Dim immagine As PictureBox = Campo(t, "col_pic")
                      Tavolozza(t, Color.Yellow)
                      Mouse(immagine, "OnMouseDown", 1, 1)
                      Mouse(Campo(t, "PictureBox4"), "OnClick")
                      ' The red stripe clicked is filled; the other one, which it does not touch, is not.
                      Assert.Equal(Color.Yellow.ToArgb(), Argb(immagine.Image, 2, 2))
                      Assert.Equal(Color.Blue.ToArgb(), Argb(immagine.Image, 4, 1))
                      Assert.Equal(Color.Red.ToArgb(), Argb(immagine.Image, 7, 1))
                  End Sub)
    End Sub

    ''' <summary>Draws a square polygon on the table's image (5..15 both ways) and fills outside it.</summary>
    Private Sub Poligono(t As tav_color)
        Dim immagine As PictureBox = Campo(t, "col_pic")
        Tavolozza(t, Color.Black)
        Clic(t, "Button12")
        Assert.False(Campo(t, "Button2").Enabled)
        For Each p In {New Point(5, 5), New Point(15, 5), New Point(15, 15), New Point(5, 15)}
            Mouse(immagine, "OnMouseDown", p.X, p.Y)
        Next
        Mouse(immagine, "OnMouseDown", 0, 0, MouseButtons.Right)
        ' The window shows the closed shape, and then lets it be filled.
        Assert.False(Campo(t, "Button13").Enabled)
        Application.DoEvents()
        Clic(t, "Button13")
    End Sub

    <Fact>
    Public Sub PolygonAddPointsCloseAndFillOutside()
        Dim f = Apri(Immagine("poligono.png", 20, 20))
        Tavola(f, Sub(t)
                      Poligono(t)
                      Dim img = Campo(t, "col_pic").Image
                      Assert.Equal(Color.Black.ToArgb(), Argb(img, 1, 10))
                      Assert.Equal(Color.Black.ToArgb(), Argb(img, 18, 17))
                      Assert.Equal(Color.Red.ToArgb(), Argb(img, 8, 10))
                      Assert.Equal(Color.Blue.ToArgb(), Argb(img, 12, 10))
                      Assert.True(Campo(t, "Button2").Enabled)
                      Assert.False(Campo(t, "Button12").Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub CancelRestoresTheImage()
        Dim f = Apri(Immagine("annulla.png", 20, 20))
        Tavola(f, Sub(t)
                      Poligono(t)
                      Clic(t, "Button4")
                  End Sub)
        Assert.Equal(Color.Red.ToArgb(), Argb(Campo(f, "PictureBox1").Image, 1, 10))
        Assert.False(Campo(Nothing, "faix"))
    End Sub
End Class
