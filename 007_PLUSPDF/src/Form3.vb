' Builds an ordered list of PDF paths in ListBox1, merges them into one PDF with iTextSharp, and
' can then send the result to the shell's Print verb. Paths come from the open dialog, from
' insertion before the selected item, or from a right-button drag within the list. After each
' change, indice is set to the item count and parziali enables the buttons from it. A merge runs
' three steps in order: salva picks the output path into miofile, prep copies each listed file
' under a zero-padded index name, and ELABO appends every PDF found in datamioy in name order,
' page by page, through AddPdf. The fields file_scelto, indice, miofile and ante carry state
' between these steps.
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Public Class Form3

    ''' <summary>
    ''' Appends the path in file_scelto and resyncs indice with the list so parziali can set the
    ''' buttons; callers must set file_scelto first.
    ''' </summary>
    Private Sub LISTA()
        ListBox1.Items.Add(file_scelto)
        indice = ListBox1.Items.Count
        parziali()
    End Sub
    ''' <summary>
    ''' Merging needs at least two entries, so Button2 waits for a count above one, while Button4,
    ''' Button5, Button6 and Button7 need only one. For example, with one file Button2 is off and
    ''' the other four are on.
    ''' </summary>
    Private Sub parziali()
        Dim w As Boolean
        If indice > 1 Then
            Button2.Enabled = True
        Else
            Button2.Enabled = False
        End If
        If indice < 1 Then
            w = False
        Else
            w = True
        End If
        Button4.Enabled = w
        Button7.Enabled = w
        Button5.Enabled = w
        Button6.Enabled = w
    End Sub


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        apri_files()
    End Sub

    Private Sub apri_file()

        Try
            file_scelto = ""
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            OpenFileDialog1.ShowDialog()

            file_scelto = OpenFileDialog1.FileName
            If file_scelto = "OpenFileDialog1" Then
                file_scelto = ""
                Return
            End If
            If file_scelto <> "" Then
                LISTA()
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(44), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Each name in FileNames goes through LISTA in turn, so list order follows the dialog's order.
    ''' Cancel leaves FileName at the "" set just before showing, which ends the method without
    ''' touching the list.
    ''' </summary>
    Private Sub apri_files()

        Try
            file_scelto = ""
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            OpenFileDialog1.ShowDialog()
            If OpenFileDialog1.FileName = "" Then
                Exit Sub
            End If
            Dim iFiles As Integer
            For iFiles = 0 To OpenFileDialog1.FileNames.GetUpperBound(0)
                file_scelto = OpenFileDialog1.FileNames(iFiles)

                LISTA()

            Next
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(44), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' The steps run in a fixed order: pick the output path with salva, disable printing, copy into
    ''' the temporary folder with prep, then merge with ELABO. An exception from ELABO, including
    ''' its list of skipped files, lands in the catch below, so the success message is not shown and
    ''' the print buttons stay off.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim b1, b2 As Boolean
        Try
            ToolStripProgressBar1.Value = 0
            b1 = salva()
            If b1 = False Then Exit Sub
            ' miofile now names the new output, so printing waits until the merge has written it.
            StampaPDFToolStripMenuItem.Enabled = False
            Button8.Enabled = False
            b2 = prep()

            If b1 = False Then MessageBox.Show(lig(37), lig(44), MessageBoxButtons.OK, MessageBoxIcon.Information)
            If b1 = True And b2 = True Then

                ELABO()
                ToolStripProgressBar1.Value = 0
                MessageBox.Show(lig(36) & vbLf & miofile, lig(44), MessageBoxButtons.OK, MessageBoxIcon.Information)
                StampaPDFToolStripMenuItem.Enabled = True
                Button8.Enabled = True
            Else

                MessageBox.Show("!!.." & lig(35), lig(44), MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(44), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Returns True only when a path was chosen. Clearing FileName before showing means Cancel
    ''' yields "", so miofile is emptied, which also makes ELABO write nothing.
    ''' </summary>
    Private Function salva() As Boolean

        Try
            SaveFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.ShowDialog()
            If SaveFileDialog1.FileName <> "" Then
                miofile = SaveFileDialog1.FileName
                Return True
            Else
                salva = False
                miofile = ""
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(44), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Each listed file i is copied to the path prefix datamio followed by i padded to three
    ''' digits, for example index 7 becomes "007.pdf" and index 12 becomes "012.pdf". The padding
    ''' keeps name order equal to list order for indices 0 through 999. erasefile1 runs first to
    ''' remove earlier PDFs from datamioy.
    ''' </summary>
    Private Function prep() As Boolean
        Dim i As Integer
        Dim out As String
        Dim idx As String
        Dim mypath As String
        erasefile1()
        For i = 0 To indice - 1
            mypath = ListBox1.Items(i)
            ' Str puts a leading space before non-negative numbers, which Trim removes so that Len
            ' counts digits only.
            idx = Trim(Str(i))

            Select Case Len(idx)
                Case 1
                    idx = "00" & idx
                Case 2
                    idx = "0" & idx
            End Select

            out = datamio & idx & ".pdf"

            My.Computer.FileSystem.CopyFile(mypath, out)
        Next

        Return True

    End Function


    Private Sub erasefile()
        'rimuove cartella temporanea
        Try
            My.Computer.FileSystem.DeleteDirectory(datamio, FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Deletes only the .pdf files directly inside datamioy, leaving subfolders and other files
    ''' alone; on any failure the message is shown and the remaining files stay.
    ''' </summary>
    Private Sub erasefile1()
        Try
            Dim myDir As New IO.DirectoryInfo(datamioy)
            For Each FoundFile As System.IO.FileInfo In myDir.GetFiles("*.pdf", IO.SearchOption.TopDirectoryOnly)
                FoundFile.Delete()
            Next

        Catch err As Exception
            MessageBox.Show("!!!...Error: " & err.Message, lig(44), MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try

    End Sub
    ''' <summary>
    ''' Returns the form to its empty state; printing stays disabled because miofile no longer names
    ''' a merged file.
    ''' </summary>
    Private Sub rese()
        ListBox1.Items.Clear()
        Button2.Enabled = False

        Button4.Enabled = False
        Button7.Enabled = False

        miofile = ""
        file_scelto = ""
        StampaPDFToolStripMenuItem.Enabled = False
        Button8.Enabled = False
        indice = ListBox1.Items.Count
        parziali()

    End Sub

    ''' <summary>
    ''' AllowDrop lets DragOver and DragDrop fire on ListBox1, which the drag reordering below
    ''' depends on.
    ''' </summary>
    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ListBox1.AllowDrop = True
            Me.Text = lig(44)
            PLUS_PDF.menu.carica_menu1()
            rese()

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(44), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Appends every page of one source file to the open document. Page numbers start at 1, which
    ''' is why the counter is incremented before it is used.
    ''' </summary>
    Private Sub AddPdf(ByVal sInFilePath As String, ByRef oPdfDoc As Document, ByRef oPdfWriter As PdfWriter)
        Dim oPdfContent As PdfContentByte = oPdfWriter.DirectContent
        Dim oPdfReader As PdfReader = New PdfReader(sInFilePath)
        Dim iPages As Integer = oPdfReader.NumberOfPages
        Dim iCurrentPage As Integer = 0
        Do While iCurrentPage < iPages
            iCurrentPage = iCurrentPage + 1
            Dim rotation As Integer = oPdfReader.GetPageRotation(iCurrentPage)
            Dim oPdfImportedPage As PdfImportedPage = oPdfWriter.GetImportedPage(oPdfReader, iCurrentPage) 'create a new page with the same page size as the original document
            ' Setting the size before NewPage makes the new page take the rotated size of its
            ' source page.
            oPdfDoc.SetPageSize(oPdfReader.GetPageSizeWithRotation(iCurrentPage))
            oPdfDoc.NewPage()
            ' For a page rotated by 90 the matrix maps (x, y) to (y, h - x), which turns the content
            ' into the swapped size. For example, A4 with /Rotate 90 gives an 842 x 595 page with
            ' h = 595. For 270 it maps (x, y) to (w - y, x), with w = 842.
            If rotation = 90 Then
                oPdfContent.AddTemplate(oPdfImportedPage, 0, -1.0F, 1.0F, 0, 0, oPdfReader.GetPageSizeWithRotation(iCurrentPage).Height)
            ElseIf rotation = 270 Then
                oPdfContent.AddTemplate(oPdfImportedPage, 0, 1.0F, -1.0F, 0, oPdfReader.GetPageSizeWithRotation(iCurrentPage).Width, 0)
            Else
                ' Pages whose rotation is anything other than 90 or 270 are copied with the
                ' identity matrix.
                oPdfContent.AddTemplate(oPdfImportedPage, 1.0F, 0, 0, 1.0F, 0, 0)
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Merges every PDF in datamioy into miofile. Nothing is written when miofile is empty or the
    ''' folder holds no PDFs.
    ''' </summary>
    Private Sub ELABO()

        Dim sDirectoryPath As String = datamioy
        Dim oDirectory As System.IO.DirectoryInfo = New System.IO.DirectoryInfo(sDirectoryPath)

        Dim sOutFilePath As String = miofile

        If miofile = "" Then Exit Sub

        ' The output is replaced. If the old file is locked, the merge is abandoned and the reason
        ' goes to the caller.
        If System.IO.File.Exists(sOutFilePath) Then    'already exists
            Try
                System.IO.File.Delete(sOutFilePath)    'try to delete it
            Catch ex As Exception
                Throw New System.IO.IOException(sOutFilePath & lig(7), ex)
            End Try
        End If
        Dim fFiles As String() = System.IO.Directory.GetFiles(sDirectoryPath, "*.pdf")
        If fFiles.Length = 0 Then Exit Sub
        Dim oPdfDoc As New Document()
        Dim oStream As New System.IO.FileStream(sOutFilePath, System.IO.FileMode.Create)
        Dim oPdfWriter As PdfWriter = PdfWriter.GetInstance(oPdfDoc, oStream)
        oPdfDoc.Open()
        'ordina l'array(ORDER BY)
        System.Array.Sort(fFiles)

        Dim sSkipped As String = ""
        ' After sorting, files named the way prep names them are visited in list order.
        For x As Integer = 0 To fFiles.Length - 1
            Dim mysing As String = fFiles(x)
            ' Progress is the share of files started. For example, with 3 files the values 33.3,
            ' 66.7 and 100 are stored as 33, 67 and 100.
            ToolStripProgressBar1.Value = (x + 1) / fFiles.Length * 100
            ' A file that cannot be read is left out, and the caller is told once the output is closed.
            Try
                AddPdf(mysing, oPdfDoc, oPdfWriter)
            Catch ex As Exception
                sSkipped &= vbLf & mysing & vbTab & ex.Message
            End Try
        Next
        ' If closing fails, for example because no page was written, the partial output is
        ' deleted. The served iTextSharp leaves the stream open when the document closes: it is
        ' closed here.
        Try
            oPdfDoc.Close()
            oPdfWriter.Close()

        Catch ex As Exception
            Console.WriteLine(ex.Message)

            Try
                oStream.Close()
                System.IO.File.Delete(sOutFilePath)    'try to delete it
            Catch ex3 As Exception

            End Try
        End Try
        oStream.Close()
        If sSkipped <> "" Then Throw New Exception(sSkipped)

    End Sub

    ''' <summary>
    ''' Clears the temporary PDFs before the form closes.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        erasefile1()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Removes the selected path; nothing happens when no item is selected.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        If ListBox1.SelectedIndex = -1 Then Exit Sub
        ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
        indice = ListBox1.Items.Count
        parziali()
    End Sub

    ''' <summary>
    ''' Inserts a newly chosen path before the selected item, pushing that item down one place.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        Try
            If ListBox1.SelectedIndex = -1 Then Exit Sub
            OpenFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            file_scelto = OpenFileDialog1.FileName
            ' Cancel leaves FileName at the "" set above. Its designer value is "OpenFileDialog1".
            If file_scelto = "OpenFileDialog1" Or file_scelto = "" Then Exit Sub
            ListBox1.Items.Insert(ListBox1.SelectedIndex, file_scelto)

            ' Only Button2 and Button4 are refreshed here; a selected item implies a nonempty
            ' list, so the other buttons that parziali controls are already on.
            indice = ListBox1.Items.Count
            If indice > 1 Then
                Button2.Enabled = True
            Else
                Button2.Enabled = False
            End If
            If indice < 1 Then
                Button4.Enabled = False
            Else
                Button4.Enabled = True
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(44), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Hands the selected path to Dialog1 through ante before showing it; any failure shows
    ''' lig(20).
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        Try
            ante = ListBox1.Items(ListBox1.SelectedIndex)
            Dialog1.ShowDialog()
        Catch ex As Exception

            MessageBox.Show(lig(20), lig(44), MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' Asks the shell to print miofile through the Print verb in a hidden window; any failure to
    ''' start shows lig(96).
    ''' </summary>
    Private Sub prd()
        Try

            Dim Process1 As New Process()
            Process1.StartInfo.FileName = miofile
            Process1.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            Process1.StartInfo.Verb = "Print"
            Process1.Start()
            Process1 = Nothing

        Catch ex As Exception

            MessageBox.Show(lig(96), lig(44), MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Private Sub StampaPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StampaPDFToolStripMenuItem.Click
        prd()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        prd()

    End Sub

    ''' <summary>
    ''' rese also resets miofile and file_scelto and disables both print controls.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ListBox1.Items.Clear()
        indice = 0
        parziali()
        rese()
    End Sub

    ''' <summary>
    ''' A right-button press starts dragging the item under the pointer; DoDragDrop returns only
    ''' after the drop, with the effect that was chosen.
    ''' </summary>
    Private Sub lst_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListBox1.MouseDown
        ' Get handle to listbox that rasied the event.
        Dim lst As ListBox = CType(sender, ListBox)

        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' Determine the index of listbox item under the mouse pointer.
            Dim hotIndex As Integer = lst.IndexFromPoint(e.X, e.Y)

            If hotIndex <> -1 Then
                Dim strData As String
                Dim dde As DragDropEffects
                strData = lst.Items(hotIndex)

                dde = lst.DoDragDrop(lst.Items(hotIndex), DragDropEffects.Copy Or DragDropEffects.Move)
                ' On a move within the list, the original item must be removed. If the drop
                ' inserted above it, the original shifted to hotIndex + 1, which the comparison
                ' detects. For example, dragging item 3 onto item 1 inserts at 1, so index 3 now
                ' holds the old item 2 and the original is removed at index 4.
                If dde = DragDropEffects.Move Then
                    If lst.Items(hotIndex) = strData Then
                        lst.Items.RemoveAt(hotIndex)
                    Else
                        lst.Items.RemoveAt(hotIndex + 1)
                    End If
                End If
                ' Resyncs indice after a copy, a move, or a drag that changed nothing.
                indice = lst.Items.Count
                parziali()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts only string data, such as the item text that lst_MouseDown drags. Holding Ctrl (key
    ''' state bit 8) while Copy is allowed gives Copy; otherwise the effect is Move when Move is
    ''' allowed. The comparison binds before And, so its True (-1) passes bit 8 through, while False
    ''' zeroes it.
    ''' </summary>
    Private Sub listbox1_DragOver(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragOver
        If e.Data.GetDataPresent(GetType(System.String)) = False Then
            e.Effect = DragDropEffects.None
        ElseIf _
            (e.KeyState And 8 And (e.AllowedEffect And DragDropEffects.Copy) = _
            DragDropEffects.Copy) <> 0 Then
            e.Effect = DragDropEffects.Copy
        ElseIf (e.AllowedEffect And DragDropEffects.Move) = _
        DragDropEffects.Move Then
            e.Effect = DragDropEffects.Move
        End If
    End Sub

    ''' <summary>
    ''' The drop position arrives in screen coordinates, hence PointToClient before IndexFromPoint.
    ''' Insert places the string at the hot index and pushes the item there down by one, which
    ''' lst_MouseDown relies on to find the original.
    ''' </summary>
    Private Sub listbox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListBox1.DragDrop
        If (e.Data.GetDataPresent(GetType(System.String))) Then
            If e.Effect = DragDropEffects.Copy Or _
            e.Effect = DragDropEffects.Move Then
                Dim lst As ListBox = CType(sender, ListBox)
                Dim str As Object = e.Data.GetData(GetType(System.String))
                ' Determine the index of listbox item under the drop location.
                Dim pnt As Point = lst.PointToClient(New Point(e.X, e.Y))
                Dim hotIndex As Integer = lst.IndexFromPoint(pnt.X, pnt.Y)
                If hotIndex = -1 Then
                    ' Add item to the bottom of the listbox.
                    lst.Items.Add(str)
                Else
                    ' Insert item into the listbox at the specified index.
                    lst.Items.Insert(hotIndex, str)
                End If
                indice = lst.Items.Count
                parziali()
            End If
        End If
    End Sub

End Class
