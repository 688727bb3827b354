' Extracts the text of a chosen PDF page by page with iTextSharp into a RichTextBox, where it can
' be edited, zoomed, saved as RTF or plain text, or swapped for a WebBrowser preview of the same
' file. The path of the last chosen PDF is kept in miofile, which the preview reads later, and
' acce switches every text-dependent control on or off as one group. The form starts with that
' group off, and a successful extraction is what turns it on. Edit, zoom and select-all actions
' each have two menu items with identical handlers.
Imports System.IO
Imports iTextSharp.text.pdf
Imports iTextSharp.text.pdf.parser
Imports iTextSharp.text.exceptions

Public Class Form1

    Private Sub EstraiImmagine(ByVal percorsoFilePdf As String)
        Try
            Dim myRenderInfo As New iTextSharp.text.pdf.parser.PdfContentReaderTool
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Converts the image in renderInfo to a System.Drawing image and returns early if the
    ''' conversion gives Nothing. Otherwise it copies the image into a Bitmap and saves that under
    ''' the root of drive C with the given file name.
    ''' </summary>
    Public Sub SalvaImmagine(ByVal renderInfo As iTextSharp.text.pdf.parser.ImageRenderInfo, ByVal NomeFileDaSalvare As String)
        Using visoriginal As System.Drawing.Image = renderInfo.GetImage.GetDrawingImage()
            If (visoriginal Is Nothing) Then Exit Sub
            Using ms As System.IO.MemoryStream = New MemoryStream()
                visoriginal.Save(ms, System.Drawing.Imaging.ImageFormat.Jpeg)
                Using ris As System.Drawing.Bitmap = New System.Drawing.Bitmap(visoriginal)
                    ris.Save("C:\" & "\" & NomeFileDaSalvare)
                End Using
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Controls the group of items that only make sense once text exists: the Change, View, RTF and
    ''' ToolStripMenuItem4 menu items and the text box itself. Startup and failed or cancelled loads
    ''' pass False, and a successful extraction passes True.
    ''' </summary>
    Private Sub acce(ByVal acc As Boolean)
        ChangeToolStripMenuItem.Enabled = acc
        ViewToolStripMenuItem.Enabled = acc
        RTFToolStripMenuItem.Enabled = acc
        RichTextBox1.Visible = acc
        ToolStripMenuItem4.Enabled = acc
    End Sub

    ''' <summary>
    ''' FilterIndex is 1-based and follows the order of the filter string, so 1 means RTF and 2
    ''' means plain text.
    ''' </summary>
    Private Sub salva()
        Dim percorso As String = ""
        SaveFileDialog1.Filter = "File RTF (*.rtf)|*.rtf|File Testo TXT (*.txt)|*.txt"
        ' Cancelling returns before anything is written.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim indfil As Integer = SaveFileDialog1.FilterIndex
        percorso = SaveFileDialog1.FileName

        ' A FileName equal to the control's name is treated the same as no choice.
        If percorso = "SaveFileDialog1" Then
            percorso = ""
        End If

        If percorso = "" Then
        Else
            ' Choosing "File Testo TXT" gives index 2, so the text is written without RTF markup.
            ' With this two-entry filter, 1 and 2 are the only possible indexes.
            Select Case indfil
                Case 1
                    RichTextBox1.SaveFile(percorso)
                Case 2
                    RichTextBox1.SaveFile(percorso, RichTextBoxStreamType.PlainText)
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Clears the clipboard and disables the text-dependent controls until a PDF is read. datamiox
    ''' is set to the per-user application data folder with a trailing backslash before leggi is
    ''' called.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Clipboard.Clear()
            acce(False)
            datamiox = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\"
            leggi()
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub

    Private Sub PDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        Dim pdfReader As PdfReader = Nothing
        Try
            Dim miof As String = ""
            ' miofile is cleared before the dialog opens, so a cancelled choice leaves no earlier
            ' path for the preview to use.
            miofile = ""
            OpenFileDialog1.FileName = ""
            ' The dialog result is ignored. A cancel is detected instead by FileName still being
            ' the empty string assigned just above.
            OpenFileDialog1.ShowDialog()
            miof = OpenFileDialog1.FileName
            ' Repaints the form after the dialog closes and before a possibly long extraction.
            Refresh()
            If miof = "OpenFileDialog1" Then
                miof = ""
            End If
            If miof = "" Then
                acce(False)
            Else
                ' miofile is set before reading starts, so it keeps the path even if PdfReader
                ' throws later.
                miofile = miof
                Me.Cursor = Cursors.WaitCursor
                RichTextBox1.Text = ""
                pdfReader = New PdfReader(miof)
                Dim miost As String = ""
                ' Pages are numbered from 1 and their texts are joined with no separator. For a
                ' 3-page file, the text of pages 1, 2 and 3 is appended in that order and then
                ' assigned to the box once.
                For page = 1 To pdfReader.NumberOfPages
                    miost = miost & PdfTextExtractor.GetTextFromPage(pdfReader, page)
                Next page
                RichTextBox1.Text = miost
                ' On success the reader is closed here, and on failure it is closed in the Catch
                ' block.
                pdfReader.Close()
                acce(True)
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' Any failure while reading the PDF lands here. The reader is closed, the cursor is reset,
            ' the error is shown and everything that needs extracted text is turned off.
            If pdfReader IsNot Nothing Then pdfReader.Close()
            Me.Cursor = Cursors.Default
            MessageBox.Show("Error: " + ex.Message)
            acce(False)
        End Try
    End Sub

    Private Sub RTFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTFToolStripMenuItem.Click
        salva()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Steps of 0.1 from the designer's 1.5 reach about 3.0 after 15 clicks. The context-menu
        ' handler ZoomToolStripMenuItem_Click uses the same bound and must stay in step with this one.
        If RichTextBox1.ZoomFactor < 3 Then
            RichTextBox1.ZoomFactor = RichTextBox1.ZoomFactor + 0.1
        End If
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        ' The floor is 1.0, five steps down from the starting 1.5. This bound is shared with
        ' ZoomToolStripMenuItem1_Click.
        If RichTextBox1.ZoomFactor > 1 Then
            RichTextBox1.ZoomFactor = RichTextBox1.ZoomFactor - 0.1
        End If
    End Sub

    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        RichTextBox1.Undo()
    End Sub

    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        RichTextBox1.Redo()
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        RichTextBox1.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        RichTextBox1.Paste()
    End Sub

    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        RichTextBox1.Cut()
    End Sub

    ''' <summary>
    ''' Copies all the text to the clipboard and then ends the program at once. Clipboard.SetText
    ''' throws on an empty string, so with no text loaded the Catch branch runs and the program
    ''' still ends.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Try
            Clipboard.SetText(RichTextBox1.Text)
            End
        Catch ex As Exception
            End
        End Try
    End Sub

    ''' <summary>
    ''' These handlers repeat the Undo, Redo, Cut, Copy and Paste actions above for a second set of
    ''' menu items, and all of them act on RichTextBox1.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        RichTextBox1.Undo()
    End Sub

    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        RichTextBox1.Redo()
    End Sub

    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        RichTextBox1.Cut()
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        RichTextBox1.Copy()
    End Sub

    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        RichTextBox1.Paste()
    End Sub

    Private Sub ZoomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomToolStripMenuItem.Click
        If RichTextBox1.ZoomFactor < 3 Then
            RichTextBox1.ZoomFactor = RichTextBox1.ZoomFactor + 0.1
        End If
    End Sub

    Private Sub ZoomToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomToolStripMenuItem1.Click
        If RichTextBox1.ZoomFactor > 1 Then
            RichTextBox1.ZoomFactor = RichTextBox1.ZoomFactor - 0.1
        End If
    End Sub

    ''' <summary>
    ''' Shows the stored path and then navigates the WebBrowser to it, hiding the text box. If
    ''' miofile is still empty because no PDF was chosen, the browser is given an empty address.
    ''' </summary>
    Private Sub VisualizzaPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VisualizzaPDFToolStripMenuItem.Click
        Try
            MessageBox.Show(miofile)
            WebBrowser1.Visible = True
            WebBrowser1.Navigate(miofile)
            ChiudiAnteprimaToolStripMenuItem.Enabled = True
            RichTextBox1.Visible = False
        Catch ex As Exception
            ' If anything throws, message 20 from lig is shown and the view falls back to the text
            ' box with the close-preview item disabled.
            MessageBox.Show(lig(20))
            ChiudiAnteprimaToolStripMenuItem.Enabled = False
            WebBrowser1.Visible = False
            RichTextBox1.Visible = True
        End Try
    End Sub

    ''' <summary>
    ''' Undoes the view switch made by the preview handler.
    ''' </summary>
    Private Sub ChiudiAnteprimaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChiudiAnteprimaToolStripMenuItem.Click
        RichTextBox1.Visible = True
        ChiudiAnteprimaToolStripMenuItem.Enabled = False
        WebBrowser1.Visible = False
    End Sub

    Private Sub InformazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InformazioniToolStripMenuItem.Click
        Info.Show()
    End Sub

    ''' <summary>
    ''' Each language handler passes a number to check_elimina and then stores the language name in
    ''' lingua. The numbers do not follow menu order: Roman uses 3, Francaise uses 4 and Spain uses
    ''' 6.
    ''' </summary>
    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        check_elimina(1)
        lingua = "English"
    End Sub

    Private Sub ItalianoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalianoToolStripMenuItem.Click
        check_elimina(2)
        lingua = "Italiano"
    End Sub

    Private Sub FrancaiseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrancaiseToolStripMenuItem.Click
        check_elimina(4)
        lingua = "Francaise"
    End Sub

    Private Sub RomanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RomanToolStripMenuItem.Click
        check_elimina(3)
        lingua = "Roman"
    End Sub

    Private Sub SpainToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpainToolStripMenuItem.Click
        check_elimina(6)
        lingua = "Spain"
    End Sub

    ''' <summary>
    ''' SelezionaTuttoToolStripMenuItem and ToolStripMenuItem6 both select the whole text.
    ''' </summary>
    Private Sub SelezionaTuttoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaTuttoToolStripMenuItem.Click
        RichTextBox1.SelectAll()
    End Sub

    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        RichTextBox1.SelectAll()
    End Sub
End Class
