''' <summary>
''' Holds the program's shared state as module-level fields, plus the helpers that read the language
''' setting, load translated strings into lig, apply them as captions and keep working copies of the
''' open image in the datamio folder. recupera_lingua finds a settings folder from datax, reads the
''' language name from a settings file and then calls car, which fills lig line by line from a file
''' named after that language. The caption routines index lig at fixed positions, so they only take
''' effect after car has loaded enough lines. salvacopia and copy_salva both write into datamio, and
''' salvacopia empties it first through eliminatutto. Most routines swallow exceptions, so a failure
''' leaves earlier values in place instead of reaching the caller.
''' </summary>
Module variabili
    Public faix As Boolean
    ''' <summary>
    ''' Source path that salvacopia and copy_salva take the file name and extension from.
    ''' </summary>
    Public FileDaAprire As String
    ''' <summary>
    ''' Set to the target path of the last copy salvacopia or copy_salva tried to write, before the
    ''' write happens.
    ''' </summary>
    Public filegen As String
    ''' <summary>
    ''' Working folder: eliminatutto deletes its files, and both copy routines write into it, so its
    ''' value must end with a path separator.
    ''' </summary>
    Public datamio As String
    Public datamioy As String
    Public passaggi As String
    ''' <summary>
    ''' Taken whole from the sixth line of the settings file and used by car as the prefix of the
    ''' translation file name.
    ''' </summary>
    Public lingua As String
    ''' <summary>
    ''' Parsed from the seventh line of the settings file through Val, so non-numeric text gives 0.
    ''' </summary>
    Public c_lingua As Integer
    Public filli As Boolean
    ''' <summary>
    ''' Built in recupera_lingua as the part of datax before the matched text, plus a fixed
    ''' subfolder with a trailing backslash.
    ''' </summary>
    Public dir_torsalor As String
    Public defo As Boolean
    Public defo1 As Boolean
    Public n_copia As Integer
    ''' <summary>
    ''' Translated strings, where lig(n) is the zero-based line n of the translation file; Nothing
    ''' until car has loaded a file.
    ''' </summary>
    Public lig() As String
    Public datax As String
    Public datima As String
    Public cosa As Integer
    Public numer As Integer
    Public alt As Single
    Public lar As Single
    Public ruotaz As Integer
    Public figura As Integer
    Public w As Integer
    Public h As Integer
    Public sel As Boolean
    Public xinizio As Single
    Public xfine As Single
    Public yinizio As Single
    Public yfine As Single
    Public nobi As Boolean
    Public bmp_o As Bitmap 'Bmp immagine per operazioni 
    ''' <summary>
    ''' Both p0 and p1 are Point, because the As clause covers every name in the list.
    ''' </summary>
    Public p0, p1 As Point  'Punto
    Public opc As Integer    'Opzione crop immagine
    Public trec As Rectangle 'testo rettangolo restituito
    Public tinizio As Point 'Inizio rettangolo testo
    Public finizio As Point 'Fine rettangolo testo
    Public c_color() As Color
    Public passfile As String
    Public datato As String
    Public F_format As Integer
    ''' <summary>
    ''' Declared with upper bound 3, so it holds four elements, indexes 0 to 3.
    ''' </summary>
    Public bformat(3) As Imaging.PixelFormat

    ''' <summary>
    ''' Reads the language settings, skipping silently if datax lacks the marker text, the settings
    ''' file is missing or any read fails.
    ''' </summary>
    Public Sub recupera_lingua()
        Try
            Dim a As Integer
            a = InStr(datax, "Software TorsaLor", CompareMethod.Text)
            If a <> 0 Then
                dir_torsalor = Left(datax, a - 1)
                dir_torsalor = dir_torsalor & "torsalor24\"
            End If
            ' If "Software TorsaLor" is not in datax, dir_torsalor keeps its earlier value. For
            ' datax "C:\Software TorsaLor\x\", a is 4, so the folder becomes "C:\torsalor24\".
            If Dir(dir_torsalor & "sxconf.cff", vbNormal) <> "" Then
                Dim a1 As String
                ' Releasing file number 1 first lets the open succeed even if an earlier routine
                ' left that number in use.
                FileClose(1) : FileOpen(1, dir_torsalor & "sxconf.cff", OpenMode.Input)
                ' The first five lines are read and thrown away; a file shorter than seven lines
                ' makes LineInput throw, so lingua or c_lingua may keep old values and car is not
                ' called.
                a1 = LineInput(1)
                a1 = LineInput(1)
                a1 = LineInput(1)
                a1 = LineInput(1)
                a1 = LineInput(1)
                lingua = LineInput(1)
                a1 = LineInput(1)
                ' Val reads only a leading number, so "3x" gives 3 and "x" gives 0, and CInt then
                ' rounds it to an Integer.
                c_lingua = CInt(Val(a1))
                FileClose(1)
                car()
            End If
        Catch ex As Exception
        End Try

    End Sub

    Public Sub car()
        Try
            Dim a1, a2 As String
            Dim X As Integer
            ' With datax "C:\app\" and lingua "en" this looks for "C:\app\en_IMAGE.trl".
            a1 = datax & lingua & "_IMAGE.trl"
            If Dir(a1, vbNormal) <> "" Then
                ' Erase is inside the If, so a missing file keeps the strings from the previous
                ' language; when the file exists, old entries are cleared and cannot outlive a
                ' shorter new file.
                Erase lig
                FileOpen(1, a1, OpenMode.Input)
                While Not EOF(1)
                    a2 = LineInput(1)
                    ' The array grows by one element per line, so a 320-line file ends with lig(0)
                    ' to lig(319).
                    ReDim Preserve lig(X)
                    lig(X) = a2
                    X = X + 1
                End While
                FileClose(1)
            Else
                MessageBox.Show("Error File .TRL .....!", "TorsaLor Image", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            ' A failure partway leaves lig holding only the lines read so far, and file number 1
            ' is closed so later FileOpen calls on it can work.
            FileClose(1)
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Every assignment is in one Try, so the first index past the end of lig stops all later
    ''' captions without a message. The very first line reads lig(304) and lig(305), so a file under
    ''' 306 lines, or lig still Nothing, sets no caption at all.
    ''' </summary>
    Public Sub form1_menu()
        Try
            With Form1
                .ToolStripMenuItem5.Text = lig(304) & " " & lig(305)
                .nuovo_file.Text = lig(1)
                .ToolStripButton3.Text = lig(1) 'Nuovo
                .ToolStripButton1.Text = lig(0)
                .Apri.Text = lig(0) 'Apri
                .ImmagineVuotaToolStripMenuItem.Text = lig(2) 'Immagine vuota 
                .SalvaToolStripMenuItem.Text = lig(3)
                .ToolStripButton2.Text = lig(3) 'salva
                .ToolStripMenuItem2.Text = lig(4)
                .stampe.Text = lig(5)
                .ToolStripButton5.Text = lig(5)
                .EsciToolStripMenuItem.Text = lig(7) 'esci
                .Modifica.Text = lig(8)
                .CronologiaAnnullamentiToolStripMenuItem.Text = lig(9)
                .SvuotaCronologiaAnnullamentiToolStripMenuItem.Text = lig(10)
                .Selezione_g.Text = lig(11)
                .Tutto_s.Text = lig(12)
                .Rettangolo_s.Text = lig(13)
                .Cerchio_s.Text = lig(14)
                .Poligono_s.Text = lig(15)
                .Deseleziona.Text = lig(16)
                .svuotaAppunti.Text = lig(17)
                .Taglia.Text = lig(18)
                .Copia.Text = lig(19)
                .Incolla.Text = lig(20)
                .Immagine_i.Text = lig(21)
                .ToolStripMenuItem1.Text = lig(22)
                .Ritaglia.Text = lig(23)
                .SenzaMarginiToolStripMenuItem.Text = lig(24)
                .ConMarginiToolStripMenuItem.Text = lig(25)
                .Effetti.Text = lig(26)
                .GrigioToolStripMenuItem1.Text = lig(27)
                .NegativoToolStripMenuItem1.Text = lig(28)
                .SeppiaToolStripMenuItem.Text = lig(29)
                .FreezerToolStripMenuItem.Text = lig(30)
                .LuminositàToolStripMenuItem.Text = lig(31)
                .ScuroToolStripMenuItem.Text = lig(32)
                .ContrastoToolStripMenuItem.Text = lig(33)
                .ColoriToolStripMenuItem.Text = lig(34)
                .OpzioniColoriToolStripMenuItem.Text = lig(35)
                .ToolStripButton18.Text = lig(26)
                .ColoraImmagineToolStripMenuItem.Text = lig(36)
                .Sostiure.Text = lig(37)
                .ToolStripMenuItem3.Text = lig(38)
                .RidimensioneToolStripMenuItem.Text = lig(39)
                .Testo.Text = lig(40)
                .FontToolStripMenuItem.Text = lig(41)
                .Ruota.Text = lig(42)
                .Ruota90ToolStripMenuItem.Text = lig(43)
                .Ruota180ToolStripMenuItem.Text = lig(44)
                .RuoToolStripMenuItem.Text = lig(45)
                .Opzioni.Text = lig(46)
                .ColoreToolStripMenuItem.Text = lig(47)
                ' Index 314 is the highest one used here, so the translation file needs at least
                ' 315 lines for every caption to be set.
                .ToolStripMenuItem9.Text = lig(314) 'TUTTI I TESTI  ORIENTAMENTO ...
                .Informazioni.Text = lig(49)
                .InfoFile.Text = lig(50)
                .ToolStripMenuItem4.Text = lig(51)
                .Infoprog.Text = lig(52)
                .CheckBox1.Text = lig(53)
                .Button9.Text = lig(54)
                .IMPORTA.Text = lig(190)
                .ZoomEstensioneToolStripMenuItem.Text = lig(191) 'Zoom specchio 
                ' Built from the two captions assigned above, so it has to stay after them.
                .forma.Text = .Rettangolo_s.Text & "/" & .Cerchio_s.Text
                .ToolStripButton21.Text = .forma.Text
                .ToolStripButton2.ToolTipText = lig(3) 'Salva
                .ToolStripButton5.ToolTipText = lig(5) 'Stampa
                .ToolStripButton3.ToolTipText = lig(2) 'Nuovo immagine vuota
                .ToolStripButton1.ToolTipText = lig(0) 'Apri
                .ToolStripButton4.ToolTipText = lig(190) 'Importa immagine
                .ToolStripButton11.Text = lig(7) 'esc
                .ToolStripSplitButton1.Text = lig(11) 'seleziona
                .RettangoloToolStripMenuItem.Text = lig(13) 'seleziona
                .EllisseToolStripMenuItem.Text = lig(14) 'seleziona
                .DeselezioneToolStripMenuItem.Text = lig(16) 'seleziona
                .ToolStripMenuItem7.Text = lig(12) 'seleziona
                .ToolStripButton12.Text = lig(17) 'svuotaAppunti
                .ToolStripButton12.ToolTipText = lig(17) 'svuotaAppunti
                .ToolStripButton13.Text = lig(19) 'copia
                .ToolStripButton14.Text = lig(20) 'incolla
                .SostituireImmagineClipboardToolStripMenuItem.Text = lig(21) 'sostituzione 
                .IncollaImmagineToolStripMenuItem.Text = lig(22)
                .ToolStripButton16.Text = lig(18) 'taglia
                .ToolStripDropDownButton1.Text = lig(23) 'Ritaglio
                .SenzaMrginiToolStripMenuItem.Text = lig(24) 'ritaglio
                .ConMarginiToolStripMenuItem1.Text = lig(25) 'ritaglio
                .ToolStripButton15.Text = lig(41)
                ' This replaces the lig(43) caption given to the same item earlier, since the
                ' later assignment wins.
                .Ruota90ToolStripMenuItem.Text = lig(278) & " 90°"
                .rotate90.Text = lig(278) & " -90°"
                .ToolStripButton17.Text = lig(42)
                .Ruota90ToolStripMenuItem1.Text = lig(43)
                .Ruota180ToolStripMenuItem1.Text = lig(44)
                .Ruota270ToolStripMenuItem.Text = lig(45)
                .SpecchioVerticaleToolStripMenuItem.Text = lig(302)
                .SpecchioOrizzontaleToolStripMenuItem.Text = lig(303)
                .VerticaleToolStripMenuItem.Text = lig(302)
                .OrizzontaleToolStripMenuItem.Text = lig(303)
                .ToolStripButton20.Text = lig(38) 'ritaglio
                .ToolStripButton22.Text = lig(39) 'Ridimensio
                .ToolStripButton23.Text = lig(47) 'colori
                ' Joins two entries as "first (second)".
                .back_tra.Text = lig(161) & " (" & lig(54) & ")" ' trasparente esiste nel menu file...
                .ToolStripButton25.Text = lig(191) 'ZOOM
                .BlurToolStripMenuItem1.Text = lig(308) 'Sfoco
                .BlurToolStripMenuItem2.Text = lig(308) 'Sfoco
                .SToolStripMenuItem.Text = lig(309)
                .ToolStripMenuItem6.Text = lig(309)
                .GrigioToolStripMenuItem.Text = lig(27)
                .NegativoToolStripMenuItem.Text = lig(28)
                .SeppiaToolStripMenuItem1.Text = lig(29)
                .FreezerToolStripMenuItem1.Text = lig(30)
                .ToolStripButton29.Text = lig(31) 'luminosita
                .ToolStripButton30.Text = lig(32) 'scuro
                .ToolStripButton31.Text = lig(33) 'contrasto
                .ToolStripDropDownButton2.Text = lig(34) 'colori
                .OpzioniColoriToolStripMenuItem1.Text = lig(35) 'opzione colori...
                .ColoraImmagineToolStripMenuItem1.Text = lig(36) 'colora Immagine
                .SostituireColoreToolStripMenuItem.Text = lig(37) 'sostituzione 
                .deforma.Text = lig(192) 'deforma
                .CheckBox2.Text = lig(192) 'deforma
                .BlurToolStripMenuItem.Text = lig(193) 'fox solo bianco e nero
                .ToolStripDropDownButton2.Text = lig(34) 'color
                .ToolStripButton26.Text = lig(193) 'fox solo bianco e nero
                .BlueToolStripMenuItem.Text = lig(194)
                .RedToolStripMenuItem.Text = lig(195)
                .YellowToolStripMenuItem.Text = lig(196)
                .YellowToolStripMenuItem1.Text = lig(197)
                .ToolStripMenuItem8.Text = lig(198) & " PDF.."
                .catturapdf.Text = lig(241) & " PDF...."
                .mnurecenti.Text = lig(301) ' file recenti
                .ToolStripButton4.Text = lig(190) ' Importa immagine
                .copia_clipx.Text = lig(19) & " File (Clipboard)"
                .ToolStripButton19.Text = lig(19) & " File (Clipboard)"
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Sets captions on the stampa form; a short lig skips the rest silently.
    ''' </summary>
    Public Sub form2_stampa_menu()
        Try
            With stampa
                .Button1.Text = lig(7)
                .Button2.Text = lig(6)
                .btnStampa.Text = lig(5)
                .btnAnteprima.Text = lig(125) & " " & lig(5)
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The window title copies Form1's Sostiure caption, so form1_menu should run first for the
    ''' title to be translated.
    ''' </summary>
    Public Sub tav()
        Try
            With tav_color
                .Text = Form1.Sostiure.Text
                .Button1.Text = lig(167)
                .Label3.Text = lig(79)
                .Label2.Text = lig(166)
                .Button2.Text = lig(168)
                .Button5.Text = lig(169)
                .Button4.Text = lig(7)
                .Button3.Text = lig(304)
                .Button6.Text = lig(105)
                ' Tooltips are attached through the form's ToolTip1 component rather than through
                ' a property of the controls.
                .ToolTip1.SetToolTip(.undo, lig(105))
                .ToolTip1.SetToolTip(.topy, lig(38))
            End With
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other caption routines, a failure here is shown to the user.
    ''' </summary>
    Public Sub carica_menu2()
        Try
            With cattura_pdf
                .PDFToolStripMenuItem.Text = lig(199)
                .RTFToolStripMenuItem.Text = lig(219)
                .ToolStripMenuItem1.Text = lig(204)
                .ExitToolStripMenuItem.Text = lig(208)
                .AppuntiToolStripMenuItem.Text = lig(209)
                .CopiaImmagineToolStripMenuItem.Text = lig(220)
                .Label4.Text = lig(221)
                .CheckBox1.Text = lig(222)
                ' Rotation captions share the lig(278) word and differ only by the angle text
                ' appended.
                .ToolStripDropDownButton1.Text = lig(278) & "  90°"
                .ToolStripDropDownButton2.Text = lig(278) & " 270°"
                .ToolStripStatusLabel1.Text = lig(278) & " 180°"
                .ToolStripButton1.Text = lig(199)
                .ToolStripButton2.Text = lig(219)
                .ToolStripButton3.Text = lig(204)
                .ToolStripButton5.Text = lig(220)
                .ToolStripButton6.Text = lig(208)
                .ruota90.Text = lig(277)
            End With
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Empties datamio, then copies FileDaAprire into it under the same file name and extension.
    ''' </summary>
    Public Sub salvacopia()
        Try
            eliminatutto()
            Dim NameOfFile, ExtOfFile As String
            NameOfFile = System.IO.Path.GetFileNameWithoutExtension(FileDaAprire)
            ExtOfFile = System.IO.Path.GetExtension(FileDaAprire)
            ' filegen is set before the copy, so it names the target even when the copy below
            ' fails.
            filegen = datamio & NameOfFile & ExtOfFile
            ' eliminatutto stops at its first failed delete, so the target may still exist here,
            ' and File.Copy without overwrite would throw if it did.
            If My.Computer.FileSystem.FileExists(datamio & NameOfFile & ExtOfFile) Then
                System.IO.File.Delete(datamio & NameOfFile & ExtOfFile)
            End If
            System.IO.File.Copy(FileDaAprire, datamio & NameOfFile & ExtOfFile)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes only the files directly inside datamio, not subfolders. The loop sits inside one
    ''' Try, so the first file that cannot be deleted ends the loop, and a missing folder makes
    ''' GetFiles throw, which is ignored.
    ''' </summary>
    Public Sub eliminatutto()
        Try
            Dim di As New System.IO.DirectoryInfo(datamio)
            For Each fi As System.IO.FileInfo In di.GetFiles
                fi.Delete()
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Decodes the image from a read-only stream and returns a new Bitmap copied from it. The
    ''' stream and the decoded image are disposed on return, so the file is no longer held open and
    ''' the copy does not depend on the stream. Errors are not caught and reach the caller, and the
    ''' caller owns the returned Bitmap.
    ''' </summary>
    Public Function LoadImageUnlocked(ByVal filePath As String) As Image
        Using imageFile As New IO.FileStream(filePath, IO.FileMode.Open, IO.FileAccess.Read)
            Using img As Image = Image.FromStream(imageFile)
                Return New Bitmap(img)
            End Using
        End Using
    End Function


    ''' <summary>
    ''' Saves the image shown in Form1.PictureBox1 into datamio under a fixed base name plus
    ''' FileDaAprire's extension, picking the encoder from that extension.
    ''' </summary>
    Public Sub copy_salva()
        Try
            ' Saving works on a copy, so the displayed image is left untouched; an empty
            ' PictureBox1 makes this throw, which goes to the message below.
            Dim bmp3 As New Bitmap(Form1.PictureBox1.Image)
            Dim NameOfFile, ExtOfFile, filenomecopia As String
            filenomecopia = ""
            NameOfFile = System.IO.Path.GetFileNameWithoutExtension(FileDaAprire)
            ExtOfFile = System.IO.Path.GetExtension(FileDaAprire)
            ' For FileDaAprire "D:\pics\a.JPG" the target is datamio & "kkk.JPG": the extension
            ' keeps its case in the path and is lowercased only for the Select below.
            filegen = datamio & "kkk" & ExtOfFile
            If My.Computer.FileSystem.FileExists(datamio & "kkk" & ExtOfFile) Then
                System.IO.File.Delete(datamio & "kkk" & ExtOfFile)
            End If
            filenomecopia = filegen
            ' ".jpg" and ".jpeg" share the JPEG encoder, and both TIFF spellings map to TIFF.
            Select Case LCase(ExtOfFile)
                Case ".bmp"
                    bmp3.Save(filenomecopia, Imaging.ImageFormat.Bmp) ' formato dell immagine
                Case ".jpg", ".jpeg"
                    bmp3.Save(filenomecopia, Imaging.ImageFormat.Jpeg) ' formato dell immagine
                Case ".png"
                    bmp3.Save(filenomecopia, Imaging.ImageFormat.Png) ' formato dell immagine
                Case ".gif"
                    bmp3.Save(filenomecopia, Imaging.ImageFormat.Gif)
                Case ".tif"
                    bmp3.Save(filenomecopia, Imaging.ImageFormat.Tiff)
                Case ".tiff"
                    bmp3.Save(filenomecopia, Imaging.ImageFormat.Tiff)
                Case ".wmf"
                    bmp3.Save(filenomecopia, Imaging.ImageFormat.Wmf)
                Case ".emf"
                    bmp3.Save(filenomecopia, Imaging.ImageFormat.Emf)
                ' An unknown or empty extension still writes BMP data under that extension's name.
                Case Else
                    bmp3.Save(filenomecopia, Imaging.ImageFormat.Bmp) ' formato dell immagine
            End Select
            bmp3.Dispose()
        Catch ex As Exception
            ' Errors are reported with the lig(78) text as prefix, so lig must be loaded for this
            ' message to show.
            MessageBox.Show(lig(78) & "..Save generic" & vbLf & ex.Message)
        End Try
    End Sub

End Module
