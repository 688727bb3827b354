Imports System.Reflection
Imports System.Runtime.ExceptionServices

''' <summary>
''' 008's colour table (tav_color), opened from Form1 as the program does and driven as the user
''' drives it: the pointer on the image, the buttons, the sliders, the palette.
''' </summary>
Public Class TavColorTests

    ''' <summary>
    ''' Opens the colour table from Form1's item (the toolbar's by default) and does the user's steps in it while it
    ''' is shown; the palette answers OK with the colour set in it. Ends with Esci if the steps did not close it. A
    ''' failure in the steps is thrown here.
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

    ''' <summary>The new colour, picked in the palette.</summary>
    Private Sub Tavolozza(t As tav_color, colore As Color)
        Campo(t, "FinestraTavolozza").Color = colore
        Clic(t, "Button1")
    End Sub

    ''' <summary>The table's image.</summary>
    Private Function Img(t As tav_color) As Image
        Return Campo(t, "col_pic").Image
    End Function

    <Fact>
    Public Sub PickAColourFromTheTable()
        Dim f = ApriFile(Immagine("scegli.png"))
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
                      Scorri(Campo(t, "topy"), 128)
                      Tavolozza(t, Color.Yellow)
                      Assert.Equal(Color.FromArgb(128, Color.Yellow), Campo(t, "Label2").BackColor)
                      Clic(t, "Button8")
                      Assert.Equal(Color.Red.ToArgb(), Campo(t, "Label2").BackColor.ToArgb())
                  End Sub)
    End Sub

    <Fact>
    Public Sub ReplaceAColourInTheWholeImageAndInsideASelection()
        Dim f = ApriFile(Immagine("sostituisci.png"))
        Tavola(f, Sub(t)
                      Mouse(Campo(t, "col_pic"), "OnMouseDown", 1, 3)
                      Tavolozza(t, Color.Yellow)
                      Clic(t, "Button2")
                      Assert.Equal(Color.Yellow.ToArgb(), Argb(Img(t), 0, 5))
                      Assert.Equal(Color.Yellow.ToArgb(), Argb(Img(t), 3, 1))
                      Assert.Equal(Color.Blue.ToArgb(), Argb(Img(t), 4, 1))
                      Assert.Equal(Color.Lime.ToArgb(), Argb(Img(t), 0, 0))
                      Assert.Equal(0, Campo(t, "pro").Value)
                  End Sub)
        ' Form1's selection, corners (1, 2) and (5, 4): the pixels from the first corner to before the second.
        Seleziona(f, "Rettangolo_s", 1, 2, 5, 4)
        Tavola(f, Sub(t)
                      Mouse(Campo(t, "col_pic"), "OnMouseDown", 6, 3)
                      Tavolozza(t, Color.Black)
                      Clic(t, "Button2")
                      Assert.Equal(Color.Black.ToArgb(), Argb(Img(t), 4, 2))
                      Assert.Equal(Color.Black.ToArgb(), Argb(Img(t), 4, 3))
                      Assert.Equal(Color.Blue.ToArgb(), Argb(Img(t), 5, 3))
                      Assert.Equal(Color.Blue.ToArgb(), Argb(Img(t), 4, 4))
                      Assert.Equal(Color.Red.ToArgb(), Argb(Img(t), 1, 2))
                  End Sub)
    End Sub

    <Fact>
    Public Sub ReplaceSimilarColoursWithinTheTolerance()
        Dim f = ApriFile(Dipinta("simili.png", Color.FromArgb(200, 0, 0), Color.FromArgb(205, 0, 0)))
        Tavola(f, Sub(t)
                      Mouse(Campo(t, "col_pic"), "OnMouseDown", 1, 1)
                      Tavolozza(t, Color.Yellow)
                      Scorri(Campo(t, "nton"), 4)
                      Clic(t, "Button5")
                      Assert.Equal(Color.Yellow.ToArgb(), Argb(Img(t), 0, 0))
                      Assert.Equal(Color.FromArgb(205, 0, 0).ToArgb(), Argb(Img(t), 7, 0))
                      Scorri(Campo(t, "nton"), 5)
                      Clic(t, "Button5")
                      Assert.Equal(Color.Yellow.ToArgb(), Argb(Img(t), 7, 0))
                  End Sub)
        Assert.Equal(5, Campo(Nothing, "numer"))
    End Sub

    <Fact>
    Public Sub TintWithTheNewColour()
        Dim f = ApriFile(Dipinta("tinta.png", Color.White, Color.Black))
        Tavola(f, Sub(t)
                      Tavolozza(t, Color.FromArgb(255, 128, 0))
                      Clic(t, "Button10")
                      Simile(Color.FromArgb(255, 128, 0), Img(t), 0, 0)
                      Simile(Color.Black, Img(t), 7, 0)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ChannelFiltersOfTheSlider()
        Dim f = ApriFile(Dipinta("filtro.png", Color.FromArgb(100, 100, 100), Color.FromArgb(200, 50, 50)))
        Tavola(f, Sub(t)
                      Mouse(Campo(t, "col_pic"), "OnMouseDown", 7, 0)
                      Tavolozza(t, Color.Blue)
                      ' Moving the slider adds to the new colour's strongest channel (2 ticks: a fifth of it).
                      Scorri(Campo(t, "TrackBar1"), 2)
                      Simile(Color.FromArgb(100, 100, 151), Img(t), 0, 0)
                      ' The button strengthens the strongest channel of the colour to replace, by as much.
                      Clic(t, "Button11")
                      Simile(Color.FromArgb(120, 100, 151), Img(t), 0, 0)
                      Simile(Color.FromArgb(240, 50, 101), Img(t), 7, 0)
                      ' At half the opacity of its slider, the slider's filter makes the image half transparent too.
                      Scorri(Campo(t, "topy"), 128)
                      Scorri(Campo(t, "TrackBar1"), 0)
                      Assert.Equal(128, CType(Img(t), Bitmap).GetPixel(0, 0).A)
                  End Sub)
    End Sub

    <Fact>
    Public Sub FloodFillFromTheClickedPoint()
        Dim strisce = Path.Combine(Cartella, "strisce.png")
        Using b As New Bitmap(Dipinta("mezze.png", Color.Red, Color.Blue, 6, 3))
            b.SetPixel(5, 1, Color.Red)
            b.Save(strisce)
        End Using
        Dim f = ApriFile(strisce)
        Tavola(f, Sub(t)
                      Tavolozza(t, Color.Yellow)
                      Mouse(Campo(t, "col_pic"), "OnMouseDown", 1, 1)
                      Mouse(Campo(t, "PictureBox4"), "OnClick")
                      ' The red half clicked is filled; the red pixel that does not touch it is not.
                      Assert.Equal(Color.Yellow.ToArgb(), Argb(Img(t), 2, 2))
                      Assert.Equal(Color.Blue.ToArgb(), Argb(Img(t), 4, 1))
                      Assert.Equal(Color.Red.ToArgb(), Argb(Img(t), 5, 1))
                  End Sub)
    End Sub

    ''' <summary>Draws a square polygon on the table's image (5..15 both ways) and fills outside it in black.</summary>
    Private Sub Poligono(t As tav_color)
        Tavolozza(t, Color.Black)
        Clic(t, "Button12")
        Assert.False(Campo(t, "Button2").Enabled)
        For Each p In {New Point(5, 5), New Point(15, 5), New Point(15, 15), New Point(5, 15)}
            Mouse(Campo(t, "col_pic"), "OnMouseDown", p.X, p.Y)
        Next
        Mouse(Campo(t, "col_pic"), "OnMouseDown", 0, 0, MouseButtons.Right)
        ' The window shows the closed shape, and then lets it be filled.
        Assert.False(Campo(t, "Button13").Enabled)
        Application.DoEvents()
        Clic(t, "Button13")
    End Sub

    <Fact>
    Public Sub PolygonAddPointsCloseAndFillOutside()
        Dim f = ApriFile(Immagine("poligono.png", 20, 20))
        Tavola(f, Sub(t)
                      Poligono(t)
                      Assert.Equal(Color.Black.ToArgb(), Argb(Img(t), 1, 10))
                      Assert.Equal(Color.Black.ToArgb(), Argb(Img(t), 18, 17))
                      Assert.Equal(Color.Red.ToArgb(), Argb(Img(t), 8, 10))
                      Assert.Equal(Color.Blue.ToArgb(), Argb(Img(t), 12, 10))
                      Assert.True(Campo(t, "Button2").Enabled)
                      Assert.False(Campo(t, "Button12").Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub UndoGoesBackToTheImageBeforeTheLastStep()
        Dim f = ApriFile(Immagine("indietro.png", 20, 20))
        Tavola(f, Sub(t)
                      Mouse(Campo(t, "col_pic"), "OnMouseDown", 1, 10)
                      Tavolozza(t, Color.Yellow)
                      Clic(t, "Button2")
                      Mouse(Campo(t, "undo"), "OnClick")
                      Assert.Equal(Color.Red.ToArgb(), Argb(Img(t), 1, 10))
                      ' After a polygon, from the copy saved when the table opened.
                      Poligono(t)
                      Clic(t, "Button6")
                      Assert.Equal(Color.Red.ToArgb(), Argb(Img(t), 1, 10))
                  End Sub)
    End Sub

    <Fact>
    Public Sub ApplySendsTheImageBackToForm1()
        Dim f = ApriFile(Immagine("applica.png"))
        Dim storia As ToolStripMenuItem = Campo(f, "CronologiaAnnullamentiToolStripMenuItem")
        For Each voce In {"Sostiure", "SostituireColoreToolStripMenuItem"}
            Tavola(f, Sub(t)
                          Assert.False(Campo(t, "PictureBox2").IsDisposed)
                          Mouse(Campo(t, "col_pic"), "OnMouseDown", 1, 3)
                          Tavolozza(t, If(voce = "Sostiure", Color.Black, Color.Yellow))
                          Clic(t, "Button2")
                          Clic(t, "Button3")
                          Assert.True(Campo(Nothing, "faix"))
                      End Sub, voce)
            Assert.Equal(If(voce = "Sostiure", Color.Black, Color.Yellow).ToArgb(), Argb(Campo(f, "PictureBox1").Image, 1, 3))
        Next
        ' The toolbar's item records it in the history and empties the temporary folder.
        Assert.Equal({Lig(79), Campo(f, "SostituireColoreToolStripMenuItem").Text}, storia.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text))
        Assert.Empty(Directory.GetFiles(Campo(Nothing, "datamio"), "kkk.*"))
    End Sub

    <Fact>
    Public Sub CancelRestoresTheImage()
        Dim f = ApriFile(Immagine("annulla.png", 20, 20))
        Tavola(f, Sub(t)
                      Mouse(Campo(t, "col_pic"), "OnMouseDown", 1, 10)
                      Mouse(Campo(t, "PictureBox4"), "OnClick")
                      Assert.Equal(Color.White.ToArgb(), Argb(Img(t), 1, 10))
                  End Sub)
        Assert.Equal(Color.Red.ToArgb(), Argb(Campo(f, "PictureBox1").Image, 1, 10))
        ' A polygon draws into the image itself: cancel loads the copy saved when the table opened.
        Tavola(f, Sub(t)
                      Poligono(t)
                      Clic(t, "Button4")
                  End Sub)
        Assert.Equal(Color.Red.ToArgb(), Argb(Campo(f, "PictureBox1").Image, 1, 10))
        Assert.False(Campo(Nothing, "faix"))
    End Sub
End Class
