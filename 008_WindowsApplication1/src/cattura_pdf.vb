' A Windows form that pulls the embedded images out of a chosen PDF with iTextSharp. It writes
' each one as a numbered file in the datima folder and lets the user browse, rotate, copy and save
' them. apri resets the counter and the list, then EstraiImmagine walks the pages and hands each
' image to SalvaImmagine. SalvaImmagine writes the file, records its number in cont_generale and
' adds its name to the drop-down. The drop-down, the TrackBar and salva_copia all rebuild paths
' from cartella, radice_nome and a 1-based number, so they must stay in step with how
' SalvaImmagine names files.
Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports iTextSharp.text.pdf
Imports iTextSharp.text.pdf.parser


Public Class cattura_pdf
    ''' <summary>
    ''' Full path of the image last shown through the drop-down or the TrackBar;
    ''' immagine_stampa_Click passes it on to the print dialog.
    ''' </summary>
    Dim FIL As String
    Dim xx, yy As Integer
    ''' <summary>
    ''' Sheet sizes filled by prendi: column k belongs to the size named in formi(k), row 0 holds
    ''' its short side and row 1 its long side.
    ''' </summary>
    Dim lun(1, 5) As Single
    Dim nforma As Integer
    Dim formi(5) As String
    ''' <summary>
    ''' Set from ruota90.Checked, so True is stored as -1 and False as 0.
    ''' </summary>
    Dim ruo As Integer
    Dim radice_nome
    ''' <summary>
    ''' Number of the last image written; the next image gets cont_generale + 1, and after
    ''' extraction it becomes the TrackBar maximum.
    ''' </summary>
    Dim cont_generale As Integer
    Dim total As Integer
    ''' <summary>
    ''' Folder the images are written to and read back from; empty until apri sets it to datima.
    ''' </summary>
    Dim cartella As String
    Dim nome_completto As String
    Dim n_pagina As String
    Dim nform As Integer
    Dim file_stampa, nomef As String
    ''' <summary>
    ''' Nonzero means the extracted files are deleted on exit; CheckBox1 keeps it in step.
    ''' </summary>
    Dim eli As Integer
#Region "Estrai Immagini"
    Public Sub SalvaImmagine(ByVal renderInfo As iTextSharp.text.pdf.parser.ImageRenderInfo, ByVal NomeFileDaSalvare As String, ByVal nume As Integer)
        ' Any error, such as an image GetDrawingImage cannot turn into a Drawing.Image, is
        ' swallowed, and that image gets no file and no list entry.
        Try
            Dim pdfImg As PdfImageObject = renderInfo.GetImage()
            Using img As Drawing.Image = pdfImg.GetDrawingImage()
                If img IsNot Nothing Then
                    Using ms As New System.IO.MemoryStream()
                        img.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                        Using bmp As New Bitmap(img)
                            bmp.Save(cartella & NomeFileDaSalvare)
                        End Using
                        ' Reached only after the file is written, so a failing image leaves the
                        ' counter as it was and the next image reuses its number.
                        cont_generale = nume
                        ToolStripComboBox1.Items().Add(NomeFileDaSalvare)
                    End Using
                End If
            End Using
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves every image of the PDF, page after page, as radice_nome_N.jpeg: N counts the images saved so far,
    ''' so that a skipped image leaves no gap in the names the list and the TrackBar rebuild.
    ''' </summary>
    Private Sub EstraiImmagine(ByVal pdfPath As String)
        Dim reader As New PdfReader(pdfPath)
        total = reader.NumberOfPages
        ToolStripProgressBar1.Maximum = total
        For pagina As Integer = 1 To total
            n_pagina = pagina
            For Each renderInfo As ImageRenderInfo In PdfImageExtractor.GetImagesFromPage(reader, pagina)
                ' Two images on page 1 and one on page 2 give name_1.jpeg, name_2.jpeg and
                ' name_3.jpeg, and cont_generale ends at 3.
                SalvaImmagine(renderInfo, radice_nome & "_" & (cont_generale + 1) & ".jpeg", cont_generale + 1)
            Next
            ToolStripProgressBar1.Value = pagina
        Next
        reader.Close()
        ' With no image saved the maximum becomes 0.
        TrackBar1.Maximum = cont_generale
    End Sub
#End Region
    Private Sub acce(ByVal acc As Boolean)
        RTFToolStripMenuItem.Enabled = acc
        ToolStripMenuItem1.Enabled = acc
        PictureBox1.Visible = acc
        Panel2.Visible = acc
        Panel1.Visible = acc
        Panel1.Visible = acc
        AppuntiToolStripMenuItem.Enabled = acc
        ToolStripButton3.Enabled = acc
        ToolStripButton5.Enabled = acc
        ToolStripButton2.Enabled = acc
        ToolStripComboBox1.Enabled = acc
        ' Even when enabling, the drop-down stays off if extraction produced no entries to pick.
        If acc = True And ToolStripComboBox1.Items.Count = 0 Then
            ToolStripComboBox1.Enabled = False
        End If
    End Sub
    Private Sub salva()
        Try
            Dim cart As String = ""
            ' Cleared first so that a cancelled dialog leaves an empty name and nothing is
            ' written.
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.Filter = "File BMP (*.bmp)|*.bmp|File JPEG (*.jpeg)|*.jpeg|File PNG (*.png)|*.png|File GIF (*.gif)|*.gif|File TIFF (*.tiff)|*.tiff|File WMF (*.wmf)|*.wmf|File EMF (*.emf)|*.emf"
            SaveFileDialog1.ShowDialog()
            Dim inde As Integer
            inde = SaveFileDialog1.FilterIndex
            cart = SaveFileDialog1.FileName
            If cart = "SaveFileDialog1" Then
                cart = ""
            End If
            If cart <> "" Then
                ' FilterIndex is 1-based and follows the order of the filter string, so 3 picks
                ' PNG and 7 picks EMF.
                Select Case inde
                    Case 1
                        PictureBox1.Image.Save(cart, ImageFormat.Bmp)
                    Case 2
                        PictureBox1.Image.Save(cart, ImageFormat.Jpeg)
                    Case 3
                        PictureBox1.Image.Save(cart, ImageFormat.Png)
                    Case 4
                        PictureBox1.Image.Save(cart, ImageFormat.Gif)
                    Case 5
                        PictureBox1.Image.Save(cart, ImageFormat.Tiff)
                    Case 6
                        PictureBox1.Image.Save(cart, ImageFormat.Wmf)
                    Case 7
                        PictureBox1.Image.Save(cart, ImageFormat.Emf)
                End Select
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(241), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Puts the counters, names and controls back to the state before any PDF was opened; the load
    ''' handler runs it.
    ''' </summary>
    Private Sub rese()
        ToolStripComboBox1.Items.Clear()
        PictureBox1.Image = Nothing
        FIL = ""
        radice_nome = ""
        nome_completto = ""
        cartella = ""
        cont_generale = 0
        n_pagina = 1
        TrackBar1.Maximum = 1
        total = 0
        ToolStripProgressBar1.Value = 0
    End Sub
    Private Sub cattura_pdf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Creates the working folder before anything can be written into it.
        System.IO.Directory.CreateDirectory(datima)
        rese()
        Try
            acce(False)
            nform = 1
            ' Column 4 of formi and lun, the A4 sheet.
            nforma = 4
            ' eli is an Integer field, so its starting 0 leaves the box unchecked.
            CheckBox1.Checked = eli
            carica_menu2()
            prendi()
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(241), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub prendi()
        ' ISO A-series sizes in centimetres, for example A4 is 21 by 29.7.
        formi(0) = "A0"
        lun(0, 0) = 84.1
        lun(1, 0) = 118.9
        formi(1) = "A1"
        lun(0, 1) = 59.4
        lun(1, 1) = 84.1
        formi(2) = "A2"
        lun(0, 2) = 42
        lun(1, 2) = 59.4
        formi(3) = "A3"
        lun(0, 3) = 29.7
        lun(1, 3) = 42
        formi(4) = "A4"
        lun(0, 4) = 21
        lun(1, 4) = 29.7
        formi(5) = "A5"
        lun(0, 5) = 14.8
        lun(1, 5) = 21
    End Sub
    Private Sub erasefile()
        Try
            ' The picture boxes are disposed first so the images they show are let go before their
            ' files are deleted.
            PictureBox1.Dispose()
            PictureBox2.Dispose()
            ' Before a PDF is opened cartella is empty, DirectoryInfo throws, and the catch ends
            ' the method with nothing deleted.
            Dim dirInfoIn As New IO.DirectoryInfo(cartella)
            Dim FileIn As IO.FileInfo() = dirInfoIn.GetFiles("*.*", IO.SearchOption.TopDirectoryOnly)
            For Each sng As IO.FileInfo In FileIn
                sng.Delete()
            Next
            ' After apri, cartella equals datima, so this removes the folder whose files were just
            ' deleted.
            My.Computer.FileSystem.DeleteDirectory(datima, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception


        End Try
    End Sub
    Private Sub Apri_Cartella()
        Try
            OpenFileDialog2.InitialDirectory = cartella
            OpenFileDialog2.FileName = ""
            OpenFileDialog2.ShowDialog()
            Dim cart As String
            cart = OpenFileDialog2.FileName
            ' The dialog's default name counts as no choice.
            If cart = "OpenFileDialog2" Then
                cart = ""
            End If
            If cart <> "" Then
                PictureBox1.Image = LoadImageUnlocked(cart)
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub RTFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTFToolStripMenuItem.Click
        Apri_Cartella()
    End Sub
    Private Sub esci_applicazione()
        Try
            If eli Then
                erasefile()
            End If
            Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        esci_applicazione()
    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        salva()
    End Sub
    Private Sub VisualizzaPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
        Catch ex As Exception
        End Try
    End Sub
    Private Sub CopiaImmagineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopiaImmagineToolStripMenuItem.Click
        salva_copia()
    End Sub
    Private Sub salva_copia()
        Try
            Dim cart As String
            ' Str puts a leading space before a positive number and Trim removes it, so value 3
            ' gives cartella & radice_nome & "_3.png".
            cart = Str(TrackBar1.Value)
            cart = Trim(cart)
            Dim file_y As String = cartella & radice_nome & "_" & cart & ".png"
            PictureBox1.Image.Save(file_y, ImageFormat.Png)
            ' The copy is read back from the PNG just written, and that copy is what goes on the
            ' clipboard.
            PictureBox2.Image = LoadImageUnlocked(file_y)
            MessageBox.Show(lig(227), lig(241), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Clipboard.Clear()
            Clipboard.SetImage(PictureBox2.Image)
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TrackBar1_Scroll_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Try
            Dim cart As String
            cart = Str(TrackBar1.Value)
            cart = Trim(cart)
            Label3.Text = "[Immagine] .." & cart
            ' Value 2 loads radice_nome_2.jpeg, the second image SalvaImmagine wrote.
            PictureBox1.Image = LoadImageUnlocked(cartella & radice_nome & "_" & cart & ".jpeg")
            FIL = cartella & radice_nome & "_" & cart & ".jpeg"
        Catch ex As Exception
            ' If loading fails, for example at value 0 with no file behind it, the slider jumps
            ' back to its minimum.
            TrackBar1.Value = TrackBar1.Minimum
        End Try
    End Sub
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        eli = CheckBox1.Checked
    End Sub
    Private Sub PDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        apri()
    End Sub
    Private Sub apri()
        Try
            Refresh()
            ' Cleared first so that a cancelled dialog leaves an empty name and the method exits.
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()

            If OpenFileDialog1.FileName = "OpenFileDialog1" Then
                OpenFileDialog1.FileName = ""
                Exit Sub
            End If
            If OpenFileDialog1.FileName = "" Then
                OpenFileDialog1.FileName = ""
                Exit Sub
            End If
            Refresh()
            If OpenFileDialog1.FileName <> "" Then
                Me.Cursor = Cursors.WaitCursor
                radice_nome = IO.Path.GetFileNameWithoutExtension(OpenFileDialog1.FileName)
                nome_completto = OpenFileDialog1.FileName
                cartella = datima
                label.Text = cartella
                Me.Text = Application.ProductName & " - [" & radice_nome & ".PDF]"

                ' Counter and list are reset before extraction because SalvaImmagine numbers from
                ' cont_generale + 1 and appends to the list.
                cont_generale = 0
                ToolStripComboBox1.Items.Clear()
                n_pagina = 1
                TrackBar1.Maximum = 1
                EstraiImmagine(OpenFileDialog1.FileName)
                ' Runs after extraction so acce can see whether the list got any entries.
                acce(True)
                If ToolStripComboBox1.Items.Count > 0 Then
                    ' Setting the index raises SelectedIndexChanged, which shows the first image.
                    ToolStripComboBox1.SelectedIndex = 0
                End If

            Else
                acce(False)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            MessageBox.Show(lig(280), lig(241), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Cursor = Cursors.Default
            acce(False)
        End Try
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        apri()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Apri_Cartella()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        salva()
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        salva_copia()
    End Sub
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        esci_applicazione()
    End Sub
    Private Sub ToolStripComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        Try
            ' Any chosen entry, also the first one that apri selects (Selected, the highlight, was False for it).
            If ToolStripComboBox1.SelectedIndex >= 0 Then
                ' Entries are added in file order, so index i maps to image i + 1: the third
                ' entry, index 2, loads radice_nome_3.jpeg.
                TrackBar1.Value = ToolStripComboBox1.SelectedIndex + 1
                TrackBar1.Refresh()
                Dim cart As String
                cart = Str(TrackBar1.Value)
                cart = Trim(cart)
                Label3.Text = "[Immagine] .." & cart
                PictureBox1.Image = LoadImageUnlocked(cartella & radice_nome & "_" & cart & ".jpeg")
                FIL = cartella & radice_nome & "_" & cart & ".jpeg"
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ToolStripDropDownButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.Click
        ' RotateFlip changes the image in place. Rotate90FlipNone turns the image a quarter clockwise,
        ' with no mirror.
        PictureBox1.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        PictureBox1.Refresh()
    End Sub
    Private Sub ToolStripStatusLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripStatusLabel1.Click
        ' Rotate180FlipNone turns the image half round, with no mirror.
        ' Under Mono an image already shown keeps its look through a flip in place: the flip goes to a copy.
        PictureBox1.Image = PictureBox1.Image.Clone()
        PictureBox1.Image.RotateFlip(RotateFlipType.Rotate180FlipNone)
        PictureBox1.Refresh()
    End Sub
    Private Sub ToolStripDropDownButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton2.Click
        ' Rotate270FlipNone turns the image a quarter counter-clockwise, with no mirror, and like
        ' the 90-degree button it changes the shown image in place.
        PictureBox1.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
        PictureBox1.Refresh()
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub immagine_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            ' Hands the print dialog the width and height of sheet formi(nforma), the rotation
            ' flag and the path in FIL; with nforma at 4 that is 21 by 29.7.
            lar = lun(0, nforma)
            alt = lun(1, nforma)
            ruotaz = ruo
            nomef = formi(nforma)
            file_stampa = FIL
            stampa.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Errore", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub ruota90_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ruota90.CheckedChanged
        ' A Boolean stored in an Integer field: True becomes -1 and reaches the print code as
        ' ruotaz.
        ruo = ruota90.Checked
    End Sub
End Class
