' Runs the main image window: startup setup of temp folders, file filters and localized texts,
' opening a file into PictureBox1, saving it in the format picked in the save dialog, one-step
' effects, and an undo history of bitmap snapshots. An opened file is decoded by APRI_F into
' PictureBox1, then NuovaImmagine and OKNuovo build the Disegno bitmap and its Grafica surface at
' the same size. Effects replace PictureBox1.Image and usually rebind Grafica to the new bitmap,
' and AggiungiElementoCronologia copies the result into CronologiaAnnullamenti, whose order the
' history menu mirrors. The methods share the salvato (unsaved work) flag, the w and h sizes,
' Disegno, Grafica and the salv save result. settar must run first, since every path, filter and
' lig text used later is set there.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.drawing.drawing2D

Partial Public Class Form1

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The drag handlers can only be attached once InitializeComponent has created PictureBox1;
    ''' drops reach them because settar sets AllowDrop.
    ''' </summary>
    Public Sub New()
        'This call is required by the designer.
        InitializeComponent()

        AddHandler PictureBox1.DragDrop, AddressOf picturebox1_DragDrop
        AddHandler PictureBox1.DragEnter, AddressOf picturebox1_DragEnter
        'Add any initialization after the InitializeComponent() call.


    End Sub

    Public Property LatiPoligono As New List(Of Point)
    ''' <summary>
    ''' Snapshots of the picture after each action, oldest first, each with its action text in Tag;
    ''' AggiornaCronologia builds one menu item per entry in the same order, and restoring relies on
    ''' that matching index.
    ''' </summary>
    Public Property CronologiaAnnullamenti As New List(Of Bitmap)
    Dim fondo_colore As Color = Color.FromArgb(255, 211, 211, 211)
    ''' <summary>
    ''' Read while field initializers run, before InitializeComponent sets the designed size, so the
    ''' first resize compares against that early size.
    ''' </summary>
    Dim Curwidth As Integer = Me.Width
    Dim Curheight As Integer = Me.Height
    Dim selectbrush As New SolidBrush(Color.FromArgb(128, 72, 145, 220))
    Dim brush_s As New SolidBrush(Color.White)

    ''' <summary>
    ''' Recenters the picture on every resize and stores the new size as the baseline for the next
    ''' one; the "/" on Integers gives a Double, so a zero baseline gives no exception.
    ''' </summary>
    Private Sub form1_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Dim vert As Double
        Dim ori As Double
        vert = (Me.Height - Curheight) / Curheight
        ori = (Me.Width - Curwidth) / Curwidth
        centrax()
        Curheight = Me.Height
        Curwidth = Me.Width

    End Sub

    ''' <summary>
    ''' Enables or disables every control that needs an open image, and shows or hides the picture
    ''' itself, from a single flag.
    ''' </summary>
    Private Sub accendi(ByVal onoff As Boolean)
        SalvaToolStripMenuItem.Enabled = onoff
        stampe.Enabled = onoff

        Modifica.Enabled = onoff
        Effetti.Enabled = onoff
        Ruota.Enabled = onoff
        InfoFile.Enabled = onoff
        PictureBox1.Visible = onoff

        ' The tool panels are hidden whatever the flag, so opening or closing an image never
        ' leaves one open.
        GroupBox2.Visible = False
        GroupBox1.Visible = False
        GroupBox3.Visible = False
        Panel4.Visible = False

        Button8.Enabled = onoff
        Button9.Enabled = onoff

        ZoomToolStripMenuItem.Enabled = onoff

        ColoraImmagineToolStripMenuItem.Enabled = onoff

        ColoreToolStripMenuItem.Enabled = onoff
        ToolStripButton2.Enabled = onoff
        ToolStripButton5.Enabled = onoff
        ToolStripSplitButton1.Enabled = onoff
        ToolStripButton9.Enabled = onoff
        ToolStripButton10.Enabled = onoff
        ToolStripButton13.Enabled = onoff
        ToolStripButton14.Enabled = onoff
        ToolStripButton17.Enabled = onoff
        ToolStripMenuItem5.Enabled = onoff
        ToolStripButton20.Enabled = onoff
        ToolStripButton22.Enabled = onoff
        ToolStripButton23.Enabled = onoff
        ToolStripButton25.Enabled = onoff
        ToolStripButton26.Enabled = onoff
        ToolStripButton18.Enabled = onoff

        ToolStripButton29.Enabled = onoff
        ToolStripButton30.Enabled = onoff
        ToolStripButton31.Enabled = onoff
        ToolStripDropDownButton2.Enabled = onoff
        Button11.Enabled = onoff
        ToolStripMenuItem8.Enabled = onoff
        ' Panel5 is shown in both states.
        Panel5.Visible = True
    End Sub

    ''' <summary>
    ''' settar runs before the command line is read, because subito and controlla_img depend on the
    ''' folders and texts it sets.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        Me.Refresh()
        Me.Text = "Image TorsaLor - " & "3.0.5.0"
        settar()
        ' Command returns the command-line arguments as one string; a non-empty value is handed
        ' straight to subito.
        cfil = Command()
        If cfil <> "" Then
            subito()
        Else
            controlla_img()
            eliminatutto()
        End If
    End Sub
    ''' <summary>
    ''' Looks in datamioy, which settar has already pointed at the TorsaLor24 temp folder, for a
    ''' leftover immacadvet image and opens it; any error is ignored.
    ''' </summary>
    Private Sub controlla_img()
        Try

            cfil = datamioy & "immacadvet.bmp"
            If (My.Computer.FileSystem.FileExists(cfil)) = True Then
                subito()
            Else
                cfil = ""
            End If
            ' The two checks are independent: when both files exist subito runs twice, and the PNG
            ' is handled last.
            cfil = datamioy & "immacadvet.png"
            If (My.Computer.FileSystem.FileExists(cfil)) = True Then
                subito()
            Else
                cfil = ""
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Builds the working folders, dialog filters, default flags, language texts and recent-file
    ''' list; its order matters, as the comments inside show.
    ''' </summary>
    Private Sub settar()
        Try
            datax = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\"
            ' The temp folders end in "/", which Windows takes too: Image.Save and Image.FromFile hand the
            ' path to native code, which under Mono would take "\" as part of the file name.
            datamioy = My.Computer.FileSystem.SpecialDirectories.Temp & "/"
            datamio = My.Computer.FileSystem.SpecialDirectories.Temp & "/"
            datato = datamio & "TorsaLor24/"
            datima = datamio & "pass_pdf/"
            passaggi = datamio & "importa_formati/"
            ' eli1 runs while datamio still points at the bare temp folder. datamio is narrowed to
            ' Bmp_Image_TorsaLor only further down.
            eli1()
            ' CreateDirectory does nothing when the folder already exists, so a second start
            ' raises no error here.
            Directory.CreateDirectory(datamio & "Bmp_Image_TorsaLor/")
            Directory.CreateDirectory(passaggi)
            datamio = datamio & "Bmp_Image_TorsaLor/"
            datamioy = datamioy & "TorsaLor24/"
            If Not My.Computer.FileSystem.DirectoryExists(datato) Then
                Directory.CreateDirectory(datato)
            End If
            centra()
            SalvaImmagine.Filter = "File BMP (*.bmp)|*.bmp|File JPEG (*.jpeg)|*.jpeg|File JPG (*.jpg)|*.jpg|File PNG (*.png)|*.png|File GIF (*.gif)|*.gif|File TIFF (*.tiff)|*.tiff|File WMF (*.wmf)|*.wmf|File EMF (*.emf)|*.emf"

            ApriImmagine.Filter = "File (*.bmp,*.jpg,*.jpeg,*.png,*.tif,*.tiff,*.gif)|*.bmp;*.jpg;*.jpeg;*.png;*.tif;*.tiff;*.gif"

            OpenAltri.Filter = "File (*.cut,*.dds,*.ico,*.iff,*.j2k,*.lbm,*.mng,*.pcd,*.pcx,*.pfm,*.pict,*.psd,*.ras,*.raw,*.sgi,*.tga,*.wbmp,*.xbm,*.xpm,*.webp,*.jxr,*.wmf)|*.cut;*.dds;*.ico;*.iff;*.j2k;*.lbm;*.mng;*.pcd;*.pcx;*.pfm;*.pict;*.psd;*.ras;*.raw;*.sgi;*.tga;*.wbmp;*.xbm;*.xpm;*.webp;*.jxr;*.wmf"

            filtro = "File WMF (*.wmf)|*.wmf|File EMF (*.emf)|*.emf|File TGA (*.tga)|*.tga|File PCX (*.pcx)|*.pcx|File WEBP (*.webp)|*.webp"

            PictureBox1.AllowDrop = True
            ' Everything that needs an image stays disabled until a file is opened.
            accendi(False)
            ena_menu(False)
            'serve perchè nella chiusura mi assegna uno zero per la sua non conoscenza
            bformat(3) = PixelFormat.Format64bppArgb
            bformat(0) = PixelFormat.Format16bppRgb555
            bformat(1) = PixelFormat.Format24bppRgb
            bformat(2) = PixelFormat.Format32bppPArgb
            ' Starting as saved means the first open asks no question about losing changes.
            salvato = True
            colore_bianco = Color.White
            opc = 200
            opc1 = 200
            numer = 1
            defo = True
            defo1 = True
            COLORE_SET()
            recupera_lingua()
            form1_menu()

            ' The tooltip texts come from lig, so they must follow recupera_lingua.
            ToolTip1.SetToolTip(Button4, lig(63))
            ToolTip1.SetToolTip(Button8, lig(59))
            ToolTip1.SetToolTip(TrackBar6, lig(60))
            ToolTip1.SetToolTip(Button9, lig(62))
            ToolTip1.SetToolTip(PictureBox5, lig(61))

            CarattereTesto = TextBox3.Font

            direrase()
            ' The recent list is loaded only when the file saved by an earlier session exists.
            If My.Computer.FileSystem.FileExists(datax & "recenti.txt") Then
                cari()
            End If
            PictureBox2.BackColor = fondo_colore
            contro()
        Catch ex As Exception
            ' Any failure skips the rest of the setup, including the tooltips and the recent list.
            MessageBox.Show(lig(77), "Image TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' GetTempPath already ends in a separator, so the sub-folder is appended directly; the file's
    ''' text is shown when it exists, otherwise the runtime version.
    ''' </summary>
    Private Sub contro()
        Try

            Me.ver_wind.Text = My.Computer.Info.OSFullName
            Dim directory As String = System.IO.Path.GetTempPath
            Dim fil1 As String = directory & "TORSALOR24\file.txt"
            If System.IO.File.Exists(fil1) = True Then
                framew.Text = " - " & My.Computer.FileSystem.ReadAllText(fil1)
            Else
                framew.Text = " - " & Environment.Version.ToString
            End If

        Catch ex As Exception
            MessageBox.Show("Error..." & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Leaves a 20-pixel margin inside Panel2.
    ''' </summary>
    Private Sub centra()
        PictureBox1.Width = Panel2.Width - 20
        PictureBox1.Height = Panel2.Height - 20
    End Sub

    ''' <summary>
    ''' Timer2 runs only while menapri is busy, and the progress bar is reset once it returns.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Timer2.Enabled = True
        menapri()
        Timer2.Enabled = False
        ProgressBar1.Value = 0
    End Sub
    ''' <summary>
    ''' Loads FileDaAprire into PictureBox1; menapri wraps the call in an empty Catch, so the
    ''' rethrow below ends the open there.
    ''' </summary>
    Private Sub APRI_F()
        Try
            Dim iin As Image
            Using fs As New System.IO.FileStream( _
                   FileDaAprire, _
                   System.IO.FileMode.Open, _
                   System.IO.FileAccess.Read)
                iin = Image.FromStream(fs)
                ' A 32-bit copy, taken while the stream is open, as GDI+ may read a JPEG, GIF or TIFF from it later
                ' and Mono paints no image without an alpha channel (JPEG, 24-bit PNG, BMP) on screen; the
                ' decoded image is let go once copied, as LoadImageUnlocked does.
                Using decodificata As Image = iin
                    iin = New Bitmap(decodificata)
                End Using
            End Using
            ' Only the 32-bit copy reaches the picture box, so the file is not held open once the
            ' Using blocks end.
            PictureBox1.Image = iin
        Catch ex As Exception
            ' On failure PictureBox1 keeps whatever image it already had; the caller is told, and
            ' stops before taking the file as opened.
            MessageBox.Show(lig(76) & vbLf & ex.Message, "Image TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Throw

        End Try

    End Sub

    Private Sub EsciToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EsciToolStripMenuItem.Click
        Dim risp As MsgBoxResult
        risp = MsgBox(lig(64), MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Image TorsaLor")
        If risp = MsgBoxResult.Yes Then
            eli()
            ' eli1 runs only on this path, not when the window is closed; End then stops the
            ' program at once, without running the FormClosing code.
            eli1()
            End
        Else
        End If
    End Sub
    ''' <summary>
    ''' Only a close started by the user asks for confirmation and runs eli; other close reasons go
    ''' through without either.
    ''' </summary>
    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'Se la chiusura è iniziata dall'utente
        If e.CloseReason = CloseReason.UserClosing Then
            'chiedo conferma sulla chiusura
            Dim risp As MsgBoxResult = MsgBox(lig(64), MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Image TorsaLor")
            If risp = MsgBoxResult.Yes Then
                e.Cancel = False
                eli()

            Else
                e.Cancel = True  ' NO annullo la chiusura in corso  
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the recent list, removes the leftover immacadvet.bmp, releases the picture and then
    ''' calls eliminatutto; the first error shows its message and skips the remaining steps.
    ''' </summary>
    Private Sub eli()
        Try
            salva_rec()
            If (My.Computer.FileSystem.FileExists(datamioy & "immacadvet.bmp")) = True Then
                ' The picture box can be visible with no image (a resize shows it), so each
                ' Dispose asks for an image.
                If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
                ' The displayed image is disposed before the file is deleted, in case that image
                ' still holds the file.
                My.Computer.FileSystem.DeleteFile(datamioy & "immacadvet.bmp")
            End If
            If PictureBox1.Image IsNot Nothing Then
                PictureBox1.Image.Dispose()
            End If
            eliminatutto()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Saves a copy of the picture as BMP to the name from SalvaImmagine; the result is reported
    ''' through salv, which salva leaves as it is.
    ''' </summary>
    Private Sub salvabmp()
        Try
            Dim stammx As Bitmap
            stammx = New Bitmap(PictureBox1.Image)
            Dim stammi As String = ""
            salv = False
            ind = SalvaImmagine.FilterIndex
            stammi = SalvaImmagine.FileName
            ' Format_image is shown modally before F_format is read, so the choice made there
            ' decides the branch below.
            Format_image.ShowDialog()

            '#############################################
            '           BMP
            '############################################

            If F_format <> 2 Then
                ' Any F_format other than 2 writes the bitmap returned by IngAC_24; 2 writes the
                ' copy unchanged.
                Using stamm24 As Bitmap = IngAC_24(stammx)
                    stamm24.Save(stammi, Imaging.ImageFormat.Bmp)
                End Using

            Else
                stammx.Save(stammi, Imaging.ImageFormat.Bmp)
            End If
            stammx.Dispose()

            file = stammi
            ' file and the recent list are updated only after Save has returned without error.
            aggiungi_rec(stammi)
            salv = True
        Catch ex As Exception
            MessageBox.Show(lig(78) & "..Save bmp" & vbLf & ex.Message)
            salv = False
        End Try
    End Sub

    ''' <summary>
    ''' Saves a copy of the picture in the format given by the one-based FilterIndex of
    ''' SalvaImmagine, in the order of its Filter string.
    ''' </summary>
    Private Sub salva()
        Try
            Dim stammx As Bitmap
            stammx = New Bitmap(PictureBox1.Image)
            Dim stammi As String = ""
            salv = False
            ind = SalvaImmagine.FilterIndex
            stammi = SalvaImmagine.FileName


            ' Index 1 is the BMP entry and goes to salvabmp; Exit Sub skips the salv = True below,
            ' so salvabmp's own result stands.
            If ind = 1 Then
                salvabmp()
                Exit Sub
            Else
                If stammi <> "" Then
                    ' For example, choosing "File PNG" gives FilterIndex 4 and ImageFormat.Png;
                    ' indexes 2 and 3 both write JPEG, as the .jpeg and .jpg entries differ only
                    ' in extension.
                    Select Case ind

                        Case 2
                            stammx.Save(stammi, Imaging.ImageFormat.Jpeg)

                        Case 3
                            stammx.Save(stammi, Imaging.ImageFormat.Jpeg)

                        Case 4
                            stammx.Save(stammi, Imaging.ImageFormat.Png)

                        Case 5
                            stammx.Save(stammi, Imaging.ImageFormat.Gif)
                        Case 6
                            stammx.Save(stammi, Imaging.ImageFormat.Tiff)

                        Case 7
                            stammx.Save(stammi, Imaging.ImageFormat.Wmf)
                        Case 8
                            stammx.Save(stammi, Imaging.ImageFormat.Emf)

                    End Select
                    stammx.Dispose()
                    file = stammi
                    aggiungi_rec(stammi)
                End If
            End If

            salv = True
        Catch ex As Exception
            MessageBox.Show(lig(78) & "..Save generic" & vbLf & ex.Message)
            salv = False
        End Try
    End Sub

    ''' <summary>
    ''' Shows the dialog, saves, then reports the outcome and sets salvato from it.
    ''' </summary>
    Private Sub SalvaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SalvaToolStripMenuItem.Click
        If SalvaImmagine.ShowDialog() = DialogResult.OK Then
            salva()

            ' On a failed save file still holds the previous name, so the title and the message
            ' show that name.
            Me.Text = "Image TorsaLor - " & file
            If salv = True Then
                MessageBox.Show("Il file " & file & vbLf & lig(69), "Image TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Information)
                salvato = True

            Else
                MessageBox.Show("Il file " & file & vbLf & lig(70), "Image TorsaLor", MessageBoxButtons.OK, MessageBoxIcon.Hand)
                salvato = False
            End If

        End If
        ' salv is cleared so the next save starts from False.
        salv = False
    End Sub

    ''' <summary>
    ''' Same flow as the Save menu, with a single message whose text is chosen from salv.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        If SalvaImmagine.ShowDialog() = DialogResult.OK Then
            salva()
            Me.Text = "Image TorsaLor - " & file
            MessageBox.Show(lig(68) & file & vbLf & If(salv, lig(69), lig(70)))
            salvato = salv

        End If
        salv = False

    End Sub

    Private Sub ApriToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Apri.Click
        Timer2.Enabled = True
        menapri()
        Timer2.Enabled = False
        ProgressBar1.Value = 0

    End Sub
    ''' <summary>
    ''' Marks the work as saved, empties the history, enables the controls and records the first
    ''' history entry for the image now shown.
    ''' </summary>
    Private Sub opera()
        salvato = True
        svuota()
        accendi(True)
        AggiungiElementoCronologia(lig(79))
        centrax()
        Me.Text = ("Image TorsaLor - " & ApriImmagine.FileName)
    End Sub

    ''' <summary>
    ''' Asks before discarding unsaved work, loads the chosen file, builds a drawing surface of its
    ''' size and resets the history with a first entry.
    ''' </summary>
    Private Sub menapri()
        If salvato = False Then
            Dim risp As MsgBoxResult = MsgBox(lig(88), MsgBoxStyle.YesNo)

            If risp = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        End If
        Try
            If ApriImmagine.ShowDialog() = DialogResult.OK Then
                Dim disegna As Image
                FileDaAprire = ApriImmagine.FileName
                APRI_F()
                disegna = PictureBox1.Image
                ' NuovaImmagine sizes PictureBox1 and creates Disegno at the picture's size on a
                ' white background; the loaded image is then drawn onto it through Grafica.
                If NuovaImmagine(CInt(disegna.PhysicalDimension.Width), CInt(disegna.PhysicalDimension.Height), Color.White) = True Then
                    ' For a bitmap PhysicalDimension is in pixels, so w and h hold the pixel size
                    ' used by later effects and snapshots.
                    w = CInt(disegna.PhysicalDimension.Width)
                    h = CInt(disegna.PhysicalDimension.Height)
                    Grafica.DrawImage(disegna, 0, 0)
                Else
                    Exit Sub
                End If

                Me.Text = "Image TorsaLor - " & ApriImmagine.FileName
                aggiungi_rec(ApriImmagine.FileName)
                salvato = True
                ' The old history is disposed before the first entry is added, so restoring can
                ' never reach a picture from the previous file.
                svuota()
                accendi(True)
                AggiungiElementoCronologia(lig(79))
                centrax()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Replaces the picture with the bitmap from IngAC and records it in the history.
    ''' </summary>
    Private Sub grey()
        Try
            Dim png As Bitmap
            png = IngAC(PictureBox1.Image)
            PictureBox1.Image = png
            PictureBox1.Refresh()

            AggiungiElementoCronologia(GrigioToolStripMenuItem1.Text)


            ' The result is drawn onto the old surface first; only then does Grafica move to the
            ' new bitmap, so later drawing lands in the picture on screen.
            Grafica.DrawImage(png, 0, 0)
            Grafica = Graphics.FromImage(png)

            salvato = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Like grey, but Grafica moves to the new bitmap without first drawing onto the old surface.
    ''' </summary>
    Private Sub nega()
        Try
            Dim png As Bitmap
            png = IngAC_IMMAGINE_NEGATIVO(PictureBox1.Image)
            PictureBox1.Image = png
            PictureBox1.Refresh()
            AggiungiElementoCronologia(NegativoToolStripMenuItem1.Text)
            Grafica = Graphics.FromImage(png)

            salvato = False
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Places clipo.Image on the picture at a quarter of w and h with the value 30; no history
    ''' entry is added and Grafica is left as it is.
    ''' </summary>
    Private Sub timbro()
        Try
            Dim png0 As Bitmap
            Dim x As Integer
            Dim y As Integer
            ' Dividing with "/" gives a Double that is rounded to even when stored, e.g. w = 1002
            ' gives 250.5 and x = 250, while w = 1006 gives 251.5 and x = 252.
            x = w / 4
            y = h / 4
            png0 = IngAC_IMMAGINE_WATERMARK(PictureBox1.Image, clipo.Image, x, y, 30)
            PictureBox1.Image = png0
            PictureBox1.Refresh()

            salvato = False
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Applies IngAC_IMMAGINE_CONTRASTO with a fixed value, records the result and moves Grafica to
    ''' it after drawing onto the old surface.
    ''' </summary>
    Private Sub contra()
        Try
            Dim png As Bitmap
            Dim cont As Single
            cont = 1.0159
            png = IngAC_IMMAGINE_CONTRASTO(PictureBox1.Image, cont)
            PictureBox1.Image = png
            PictureBox1.Refresh()
            AggiungiElementoCronologia(ContrastoToolStripMenuItem.Text)
            Grafica.DrawImage(png, 0, 0)
            Grafica = Graphics.FromImage(png)

            salvato = False
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub
    Private Sub ContrastoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ContrastoToolStripMenuItem.Click
        contra()

    End Sub

    Private Sub LuminositàToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LuminositàToolStripMenuItem.Click
        lumi()

    End Sub

    ''' <summary>
    ''' Same routine as scur with a different fixed value; each one records its own menu text in the
    ''' history.
    ''' </summary>
    Private Sub lumi()
        Try
            Dim png As Bitmap
            Dim lum As Single
            lum = 51.59
            png = IngAC_IMMAGINE_LUMINOSITA(PictureBox1.Image, lum)
            PictureBox1.Image = png
            PictureBox1.Refresh()
            AggiungiElementoCronologia(LuminositàToolStripMenuItem.Text)
            Grafica.DrawImage(png, 0, 0)
            Grafica = Graphics.FromImage(png)
            salvato = False
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Calls IngAC_IMMAGINE_LUMINOSITA like lumi, only with a different value.
    ''' </summary>
    Private Sub scur()
        Try
            Dim png As Bitmap
            Dim lumi As Single
            lumi = 48.59
            png = IngAC_IMMAGINE_LUMINOSITA(PictureBox1.Image, lumi)
            PictureBox1.Image = png
            PictureBox1.Refresh()
            AggiungiElementoCronologia(ScuroToolStripMenuItem.Text)
            Grafica.DrawImage(png, 0, 0)
            Grafica = Graphics.FromImage(png)
            salvato = False
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub
    Private Sub ScuroToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ScuroToolStripMenuItem.Click
        scur()
    End Sub

    ''' <summary>
    ''' Rebuilds the history submenu from scratch; with no snapshots it shows a single disabled
    ''' item, so nothing can be restored.
    ''' </summary>
    Public Sub AggiornaCronologia()
        If CronologiaAnnullamenti.Count = 0 Then
            CronologiaAnnullamentiToolStripMenuItem.DropDownItems.Clear()
            Dim NessunItem As New ToolStripMenuItem(lig(67))
            NessunItem.Enabled = False
            CronologiaAnnullamentiToolStripMenuItem.DropDownItems.Add(NessunItem)
        Else
            CronologiaAnnullamentiToolStripMenuItem.DropDownItems.Clear()
            For Each Annullamento As Bitmap In CronologiaAnnullamenti
                Dim Item As New ToolStripMenuItem
                ' The menu item shows the snapshot bitmap itself, and the restore handler draws
                ' from that same image.
                Item.Image = Annullamento
                Item.Text = CType(Annullamento.Tag, String)
                CronologiaAnnullamentiToolStripMenuItem.DropDownItems.Add(Item)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Marks the title as changed with lig(65), added only once thanks to the EndsWith check, and
    ''' appends a snapshot of the picture taken at the size of Disegno.
    ''' </summary>
    Public Sub AggiungiElementoCronologia(ByVal Azione As String)
        Try
            If Me.Text.EndsWith(lig(65)) = False Then
                Me.Text = Me.Text & lig(65)
            End If
            ' With no Disegno yet this throws; the empty Catch means no snapshot is kept and the
            ' menu is not rebuilt.
            Dim Modifica As New Bitmap(Disegno.Width, Disegno.Height)
            Dim ModificaGrafica As Graphics = Graphics.FromImage(Modifica)
            ModificaGrafica.DrawImage(PictureBox1.Image, 0, 0, w, h)
            ModificaGrafica.Dispose()
            Modifica.Tag = Azione
            CronologiaAnnullamenti.Add(Modifica)
            AggiornaCronologia()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Restores a snapshot by drawing it into a new Disegno of its size and showing that; the
    ''' history stays as it is and no entry is added.
    ''' </summary>
    Private Sub CronologiaAnnullamentiToolStripMenuItem_DropDownItemClicked(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles CronologiaAnnullamentiToolStripMenuItem.DropDownItemClicked
        Try
            ' The clear runs on the current surface before ModificaDimensioni replaces it.
            Grafica.Clear(Color.Transparent)
            Dim ann As Bitmap
            ' The clicked item's position in the submenu is used as the index into
            ' CronologiaAnnullamenti, which holds because AggiornaCronologia adds the items in
            ' list order.
            ann = CronologiaAnnullamenti(CronologiaAnnullamentiToolStripMenuItem.DropDownItems.IndexOf(e.ClickedItem))
            ModificaDimensioni(ann.Width, ann.Height)
            Grafica.DrawImage(e.ClickedItem.Image, 0, 0, Disegno.Width, Disegno.Height)
            PictureBox1.Image = Disegno
            PictureBox1.Refresh()
        Catch ex As Exception
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sizes PictureBox1 and makes a new Disegno with its Grafica filled with Sfondo; errors are
    ''' ignored.
    ''' </summary>
    Public Sub OKNuovo(ByVal Larghezza As Integer, ByVal Altezza As Integer, ByVal Sfondo As Color)
        Try

            PictureBox1.Size = New System.Drawing.Size(Larghezza, Altezza)
            PictureBox1.Visible = True
            Disegno = New Bitmap(Larghezza, Altezza)
            Grafica = Graphics.FromImage(Disegno)
            Grafica.Clear(Sfondo)
            ' Disegno is shown only when neew is set, and the flag is cleared so this happens
            ' once; otherwise PictureBox1 keeps its current image.
            If neew = True Then
                PictureBox1.Image = Disegno
                neew = False
            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Every path calls OKNuovo and returns True, whether or not Disegno exists or the work is
    ''' saved.
    ''' </summary>
    Public Function NuovaImmagine(ByVal Larghezza As Integer, ByVal Altezza As Integer, ByVal Sfondo As Color) As Boolean
        If Disegno Is Nothing Then
            OKNuovo(Larghezza, Altezza, Sfondo)
            Return True
        End If
        If salvato = True Then
            OKNuovo(Larghezza, Altezza, Sfondo)
            Return True
        Else
            OKNuovo(Larghezza, Altezza, Sfondo)
            Return True
        End If


    End Function

    ''' <summary>
    ''' Centers the picture in Panel2 on each axis where it is smaller, and pins it to 0 otherwise;
    ''' e.g. a 600-wide picture in an 800-wide panel gets Left = 400 - 300 = 100.
    ''' </summary>
    Public Sub centrax()
        If Panel2.Width > PictureBox1.Width() Then
            PictureBox1.Left() = Panel2.Width / 2 - PictureBox1.Width() / 2
        Else
            PictureBox1.Left = 0
        End If
        If Panel2.Height > PictureBox1.Height Then
            PictureBox1.Top() = Panel2.Height / 2 - PictureBox1.Height() / 2
        Else
            PictureBox1.Top = 0
        End If
        PictureBox1.Visible = True
    End Sub
    ''' <summary>
    ''' Empties the history only after the user agrees.
    ''' </summary>
    Private Sub SvUtaCronologiaAnnullamentiToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SvuotaCronologiaAnnullamentiToolStripMenuItem.Click
        Dim risp As MsgBoxResult = MsgBox(lig(89) & vbCr & lig(90), MsgBoxStyle.YesNo)

        If risp = MsgBoxResult.Yes Then
            svuota()
        End If
    End Sub

    ''' <summary>
    ''' Each snapshot is disposed before the list is cleared, and AggiornaCronologia then replaces
    ''' the menu items that were still showing them.
    ''' </summary>
    Private Sub svuota()
        For Each Annullamento As Bitmap In CronologiaAnnullamenti
            Annullamento.Dispose()
        Next
        CronologiaAnnullamenti.Clear()
        AggiornaCronologia()
        Form3.Close()
    End Sub

    ''' <summary>
    ''' Replaces Disegno and moves Grafica to it; the new bitmap starts out blank.
    ''' </summary>
    Public Sub ModificaDimensioni(ByVal Larghezza As Integer, ByVal Altezza As Integer)
        Disegno = New Bitmap(Larghezza, Altezza)
        Grafica = Graphics.FromImage(Disegno)
    End Sub

    ''' <summary>
    ''' Inside OKNuovo, NuovaImmagine and ModificaDimensioni, parameters with these names hide these
    ''' fields.
    ''' </summary>
    Dim Larghezza As Integer
    Dim Altezza As Integer

    ''' <summary>
    ''' Prefills the size boxes with the current w and h and shows only GroupBox1; Str puts a
    ''' leading space before non-negative numbers.
    ''' </summary>
    Private Sub RidimensioneToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RidimensioneToolStripMenuItem.Click
        TextBox1.Text = Str(w)
        TextBox2.Text = Str(h)
        GroupBox1.Visible = True
        GroupBox3.Visible = False
        GroupBox2.Visible = False
        Panel4.Visible = False
        Panel5.Visible = False
    End Sub

End Class
