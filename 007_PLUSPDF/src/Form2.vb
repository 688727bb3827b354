' Turns the text of a PDF into editable rich text that can be formatted, saved, printed or passed
' on for PDF output. Opening a PDF (fai) or an RTF file (OPENTXT) fills RichTextBoxPrintCtrl1 and
' then turns the toolbar and menus on through acce or acceX, which also start Timer1. From then
' on, each tick switches cut, copy, paste, undo and redo on or off according to the selection, the
' clipboard and the control's undo state. The fields sx, dx and inter hold the values applied as
' right margin, indent and character offset; scri shows them in three toolbar boxes, and clicking
' a box reads its value back. Printing runs through PrintDocument1, whose page events carry the
' position reached between pages in stamp0.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.pdf.parser
Imports System.Drawing.Printing
Public Class Form2

    ''' <summary>
    ''' Turns the editing, saving, formatting, preview and margin controls on or off as one group,
    ''' then refreshes the margin boxes and starts or stops Timer1.
    ''' </summary>
    Private Sub acce(ByVal acc As Boolean)
        Me.ChangeToolStripMenuItem.Enabled = acc
        Me.ViewToolStripMenuItem.Enabled = acc
        Me.RTFToolStripMenuItem.Enabled = acc
        Me.ToolStripMenuItem4.Enabled = acc
        Me.ToolStripDropDownButton1.Enabled = acc
        Me.ToolStripButton2.Enabled = acc
        Me.ToolStripButton3.Enabled = acc
        Me.ToolStripButton13.Enabled = acc
        Me.ToolStripSplitButton1.Enabled = acc
        Me.ToolStripButton4.Enabled = acc
        Me.ToolStripButton5.Enabled = acc
        Me.ToolStripButton6.Enabled = acc
        Me.ToolStripButton7.Enabled = acc
        Me.ToolStripButton8.Enabled = acc
        Me.ToolStripButton9.Enabled = acc
        Me.ToolStripButton10.Enabled = acc
        Me.ToolStripButton11.Enabled = acc
        Me.ToolStripTextBox1.Enabled = acc
        Me.ToolStripTextBox2.Enabled = acc
        Me.ToolStripTextBox3.Enabled = acc
        Me.ToolStripMenuItem8.Enabled = acc
        Me.ToolStripMenuItem9.Enabled = acc
        ' scri runs here so the boxes always match the fields, for example 20, 600 and 2 right
        ' after Form2_Load.
        scri()
        Me.Timer1.Enabled = acc
    End Sub
    ''' <summary>
    ''' Same group as acce, used after an RTF file is loaded, except that ToolStripMenuItem4 keeps
    ''' whatever state it had and ToolStripButton3 is always turned off. Both of those open
    ''' anteprima, which works from miofile, the path of the last PDF read by fai, and not from the
    ''' RTF file just loaded.
    ''' </summary>
    Private Sub acceX(ByVal acc As Boolean)
        Me.ChangeToolStripMenuItem.Enabled = acc
        Me.ViewToolStripMenuItem.Enabled = acc
        Me.RTFToolStripMenuItem.Enabled = acc
        Me.ToolStripDropDownButton1.Enabled = acc
        Me.ToolStripButton2.Enabled = acc
        Me.ToolStripButton13.Enabled = acc
        Me.ToolStripSplitButton1.Enabled = acc
        Me.ToolStripButton4.Enabled = acc
        Me.ToolStripButton5.Enabled = acc
        Me.ToolStripButton6.Enabled = acc
        Me.ToolStripButton7.Enabled = acc
        Me.ToolStripButton8.Enabled = acc
        Me.ToolStripButton9.Enabled = acc
        Me.ToolStripButton10.Enabled = acc
        Me.ToolStripButton11.Enabled = acc
        Me.ToolStripTextBox1.Enabled = acc
        Me.ToolStripTextBox2.Enabled = acc
        Me.ToolStripTextBox3.Enabled = acc
        Me.ToolStripMenuItem8.Enabled = acc
        Me.ToolStripMenuItem9.Enabled = acc
        Me.ToolStripButton3.Enabled = False
        scri()
        Me.Timer1.Enabled = acc
    End Sub
    ''' <summary>
    ''' Str puts a leading space before non-negative numbers, so 20 shows as " 20"; Val in the click
    ''' handlers skips that space when the value is read back.
    ''' </summary>
    Private Sub scri()
        Me.ToolStripTextBox1.Text = Str(dx)
        Me.ToolStripTextBox2.Text = Str(sx)
        Me.ToolStripTextBox3.Text = Str(inter)
    End Sub
    ''' <summary>
    ''' Saves the editor content in the format picked in the dialog: filter index 1 writes RTF and
    ''' index 2 writes plain text, which drops formatting and pictures. FileName is blanked before
    ''' the dialog, so Cancel leaves an empty name and nothing is written.
    ''' </summary>
    Private Sub salva()
        Dim myfile As String = ""
        Dim a As Integer
        SaveFileDialog1.Filter = "File RTF (*.rtf)|*.rtf|" & "File Testo TXT (*.txt)|*.txt"
        SaveFileDialog1.FileName = ""
        SaveFileDialog1.ShowDialog()
        a = SaveFileDialog1.FilterIndex
        myfile = SaveFileDialog1.FileName
        ' A file name equal to the dialog's own control name is treated the same as no choice.
        If myfile = "SaveFileDialog1" Then myfile = ""
        If myfile <> "" Then
            Select Case a
                Case 2
                    Me.RichTextBoxPrintCtrl1.SaveFile(myfile, System.Windows.Forms.RichTextBoxStreamType.PlainText)
                Case 1
                    Me.RichTextBoxPrintCtrl1.SaveFile(myfile)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' stamp0 is the character index where the next printed page starts; BeginPrint resets it and
    ''' PrintPage moves it forward.
    ''' </summary>
    Private stamp0 As Integer = 0 'PER LA STAMPA
    Private stamp1 As Integer
    ''' <summary>
    ''' sx is applied as RightMargin and dx as SelectionIndent. inter is applied as
    ''' SelectionCharOffset, which takes a whole number, so a fractional value typed in its box is
    ''' rounded when it is applied.
    ''' </summary>
    Private sx As Integer
    Private dx As Integer
    Private inter As Single

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = lig(43)
            leggi_printer()
            Me.RichTextBoxPrintCtrl1.Clear()
            nform = 2
            sx = 600
            dx = 20
            inter = 2
            ' The three values are set on the control before acce runs, so the numbers scri puts
            ' in the boxes are the ones the control is actually using.
            Me.RichTextBoxPrintCtrl1.SelectionCharOffset = 2
            Me.RichTextBoxPrintCtrl1.RightMargin = sx
            Me.RichTextBoxPrintCtrl1.SelectionIndent = dx
            ' Starting with an empty clipboard means the paste controls, driven by
            ' Clipboard.GetText in Timer1_Tick, begin switched off. The PDF export in
            ' ToolStripMenuItem8_Click copies the content to the clipboard only when it holds no
            ' text, and an empty clipboard lets that copy happen.
            Clipboard.Clear()
            ' acce(False) also stops Timer1, so the tick handler cannot turn cut, copy, undo or
            ' paste back on before a document is loaded.
            acce(False)
            PLUS_PDF.menu.carica_menu()
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(43), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Private Sub PDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        fai()
    End Sub
    Private Sub RTFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RTFToolStripMenuItem.Click
        salva()
    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' Zoom grows in steps of 0.1 while it is below 3; the matching handlers shrink it in steps
        ' of 0.1 while it is above 1.
        If Me.RichTextBoxPrintCtrl1.ZoomFactor < 3 Then Me.RichTextBoxPrintCtrl1.ZoomFactor += 0.1
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        If Me.RichTextBoxPrintCtrl1.ZoomFactor > 1 Then Me.RichTextBoxPrintCtrl1.ZoomFactor -= 0.1
    End Sub
    Private Sub UndoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        Me.RichTextBoxPrintCtrl1.Undo()
    End Sub
    Private Sub RedoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem.Click
        Me.RichTextBoxPrintCtrl1.Redo()
    End Sub
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        Me.RichTextBoxPrintCtrl1.Copy()
    End Sub
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem.Click
        Me.RichTextBoxPrintCtrl1.Paste()
    End Sub
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem.Click
        Me.RichTextBoxPrintCtrl1.Cut()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        uscita()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        Me.RichTextBoxPrintCtrl1.Undo()
    End Sub
    Private Sub RedoToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RedoToolStripMenuItem1.Click
        Me.RichTextBoxPrintCtrl1.Redo()
    End Sub
    Private Sub CutToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CutToolStripMenuItem1.Click
        Me.RichTextBoxPrintCtrl1.Cut()
    End Sub
    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        Me.RichTextBoxPrintCtrl1.Copy()
    End Sub
    Private Sub PasteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripMenuItem1.Click
        Me.RichTextBoxPrintCtrl1.Paste()
    End Sub
    Private Sub ZoomToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomToolStripMenuItem.Click
        If Me.RichTextBoxPrintCtrl1.ZoomFactor < 3 Then Me.RichTextBoxPrintCtrl1.ZoomFactor += 0.1
    End Sub
    Private Sub ZoomToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZoomToolStripMenuItem1.Click
        If Me.RichTextBoxPrintCtrl1.ZoomFactor > 1 Then Me.RichTextBoxPrintCtrl1.ZoomFactor -= 0.1
    End Sub
    Private Sub SelezionaTuttoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelezionaTuttoToolStripMenuItem.Click
        Me.RichTextBoxPrintCtrl1.SelectAll()
    End Sub
    Private Sub ToolStripMenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem6.Click
        Me.RichTextBoxPrintCtrl1.SelectAll()
    End Sub
    ''' <summary>
    ''' Hands miofile, the last PDF path set by fai, to Dialog1 through the shared ante, then shows
    ''' the dialog modally. Any error is reported with a general message instead of the exception
    ''' text.
    ''' </summary>
    Private Sub anteprima()
        Try
            ante = miofile
            My.Forms.Dialog1.ShowDialog()
        Catch ex As Exception
            MessageBox.Show(lig(20), lig(43), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        anteprima()
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        fai()
    End Sub
    ''' <summary>
    ''' Reads every page of the chosen PDF with iTextSharp and puts the extracted text into the
    ''' editor. PDF pages are numbered from 1, so the loop runs from 1 to NumberOfPages. A
    ''' three-page file gives the text of pages 1, 2 and 3 joined end to end, with no separator
    ''' added between them. miofile is blanked first and set only once a file is chosen, so a
    ''' cancelled dialog leaves anteprima with no path.
    ''' </summary>
    Private Sub fai()
        Try
            Dim myfile As String = ""
            Dim pdfReader As PdfReader
            miofile = ""
            OpenFileDialog1.Filter = "PDF Document (*.pdf)|*.pdf*"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            myfile = OpenFileDialog1.FileName
            ' Repaints the form where the closed dialog was before the extraction, which may take
            ' a while, begins.
            Refresh()
            If myfile = "OpenFileDialog1" Then myfile = ""
            If myfile <> "" Then
                miofile = myfile
                Me.Cursor = Cursors.WaitCursor
                ' The editor is cleared before reading, so a file that fails to open leaves it
                ' empty rather than showing the old text.
                Me.RichTextBoxPrintCtrl1.Clear()
                pdfReader = New PdfReader(myfile)
                Dim pagine As Integer
                Dim out As String = ""
                pagine = pdfReader.NumberOfPages
                For np As Integer = 1 To pagine
                    out &= PdfTextExtractor.GetTextFromPage(pdfReader, np)
                Next
                ' Assigning Text puts in plain text only, so any formatting is added afterwards in
                ' the editor.
                Me.RichTextBoxPrintCtrl1.Text = out
                pdfReader.Close()
                ' The editing controls become usable only after a PDF has been read. Form2_Load
                ' starts with them off.
                acce(True)
            Else
                MessageBox.Show(lig(35))
            End If
            Me.Cursor = Cursors.Default
        Catch ex As Exception
            ' On failure the wait cursor is reset, ChangeToolStripMenuItem is turned off and the
            ' same message as for a missing choice is shown; the other controls keep the state
            ' they already had.
            Me.Cursor = Cursors.Default
            Me.ChangeToolStripMenuItem.Enabled = False
            MessageBox.Show(lig(35))
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        salva()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        anteprima()
    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        uscita()
    End Sub
    ''' <summary>
    ''' Copies the editor text to the clipboard, clears the editor and closes the form.
    ''' Clipboard.SetText throws on an empty string, so when there is no text the Catch simply
    ''' closes the form without clearing it.
    ''' </summary>
    Private Sub uscita()
        Try
            Clipboard.SetText(Me.RichTextBoxPrintCtrl1.Text)
            Me.RichTextBoxPrintCtrl1.Clear()
            Me.Close()
        Catch ex As Exception
            Me.Close()
        End Try
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Me.RichTextBoxPrintCtrl1.Undo()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.RichTextBoxPrintCtrl1.Redo()
    End Sub

    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Me.RichTextBoxPrintCtrl1.Cut()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        Me.RichTextBoxPrintCtrl1.Copy()
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Me.RichTextBoxPrintCtrl1.Paste()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Me.RichTextBoxPrintCtrl1.SelectAll()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If Me.RichTextBoxPrintCtrl1.ZoomFactor < 3 Then Me.RichTextBoxPrintCtrl1.ZoomFactor += 0.1
    End Sub
    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        If Me.RichTextBoxPrintCtrl1.ZoomFactor > 1 Then Me.RichTextBoxPrintCtrl1.ZoomFactor -= 0.1
    End Sub

    Private Sub FontToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FontToolStripMenuItem.Click
        Try
            ' The chosen font goes to the current selection only, and Cancel leaves it unchanged.
            ' Dropping the selection afterwards also makes Timer1 turn cut and copy off on its
            ' next tick.
            If Me.FontDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            Me.RichTextBoxPrintCtrl1.SelectionFont = Me.FontDialog1.Font
            Me.RichTextBoxPrintCtrl1.DeselectAll()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    Private Sub ColorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ColorToolStripMenuItem.Click
        Try
            ' Same pattern as the font handler: the chosen color goes to the selected text, and
            ' Cancel changes nothing.
            If Me.ColorDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
            Me.RichTextBoxPrintCtrl1.SelectionColor = Me.ColorDialog1.Color
            Me.RichTextBoxPrintCtrl1.DeselectAll()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub
    '########################rtf
    Private Sub CenterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CenterToolStripMenuItem.Click
        ' Alignment applies to every paragraph the selection touches, or to the paragraph holding
        ' the caret when nothing is selected.
        Me.RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Center
        Me.RichTextBoxPrintCtrl1.DeselectAll()
    End Sub
    Private Sub RightToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RightToolStripMenuItem.Click
        Me.RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Right
        Me.RichTextBoxPrintCtrl1.DeselectAll()
    End Sub
    Private Sub LeftToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LeftToolStripMenuItem.Click
        Me.RichTextBoxPrintCtrl1.SelectionAlignment = HorizontalAlignment.Left
        Me.RichTextBoxPrintCtrl1.DeselectAll()
    End Sub
    ''' <summary>
    ''' The value is read only when the box is clicked, not while it is typed. Val turns text that
    ''' does not start with a number into 0, so "abc" gives an indent of 0. Both margin and indent
    ''' are applied again, so the indent goes to the paragraphs in the current selection.
    ''' </summary>
    Private Sub ToolStripTextBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Click
        dx = Val(Me.ToolStripTextBox1.Text)
        Me.RichTextBoxPrintCtrl1.RightMargin = sx
        Me.RichTextBoxPrintCtrl1.SelectionIndent = dx
    End Sub

    ''' <summary>
    ''' Same as the indent box, but for sx. RightMargin belongs to the whole control, so it changes
    ''' all the text at once, while SelectionIndent affects only the selected paragraphs.
    ''' </summary>
    Private Sub ToolStripTextBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox2.Click
        sx = Val(Me.ToolStripTextBox2.Text)
        Me.RichTextBoxPrintCtrl1.RightMargin = sx
        Me.RichTextBoxPrintCtrl1.SelectionIndent = dx
    End Sub

    Private Sub MarginSXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MarginSXToolStripMenuItem.Click
        ' Restores the Form2_Load defaults: a right margin of 600 and an indent of 20.
        Me.RichTextBoxPrintCtrl1.RightMargin = 600
        Me.RichTextBoxPrintCtrl1.SelectionIndent = 20
        dx = 20
        sx = 600
        ' scri makes the toolbar boxes show the restored values as well.
        scri()
    End Sub

    ''' <summary>
    ''' Runs only while Timer1 is enabled, that is after acce(True) or acceX(True). Cut, copy and
    ''' the two formatting drop-downs are on only when something is selected: with SelectionLength 0
    ''' they go off, and with 5 characters selected they come on.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim a As Boolean
        If Me.RichTextBoxPrintCtrl1.SelectionLength = 0 Then
            a = False
        Else
            a = True
        End If

        Me.ToolStripButton6.Enabled = a
        Me.ToolStripButton7.Enabled = a
        Me.ToolStripDropDownButton1.Enabled = a
        Me.ToolStripSplitButton1.Enabled = a
        Me.CutToolStripMenuItem.Enabled = a
        Me.CutToolStripMenuItem1.Enabled = a
        Me.CopyToolStripMenuItem1.Enabled = a
        Me.CopyToolStripMenuItem.Enabled = a
        ' Undo and redo follow CanUndo and CanRedo, so they change state on their own after an
        ' edit or an undo, without the edit handlers touching them.
        If Me.RichTextBoxPrintCtrl1.CanRedo = False Then
            Me.RedoToolStripMenuItem1.Enabled = False
            Me.RedoToolStripMenuItem.Enabled = False
            Me.ToolStripButton5.Enabled = False
        Else
            Me.RedoToolStripMenuItem1.Enabled = True
            Me.RedoToolStripMenuItem.Enabled = True
            Me.ToolStripButton5.Enabled = True
        End If
        If Me.RichTextBoxPrintCtrl1.CanUndo = False Then
            Me.ToolStripButton4.Enabled = False
            Me.UndoToolStripMenuItem.Enabled = False
            Me.ToolStripMenuItem1.Enabled = False
        Else
            Me.ToolStripButton4.Enabled = True
            Me.UndoToolStripMenuItem.Enabled = True
            Me.ToolStripMenuItem1.Enabled = True
        End If
        ' Paste is offered only when the clipboard holds text. GetText returns an empty string
        ' when the clipboard holds only an image, so in that case paste stays off.
        If Clipboard.GetText() = "" Then
            Me.ToolStripButton8.Enabled = False
            Me.PasteToolStripMenuItem.Enabled = False
            Me.PasteToolStripMenuItem1.Enabled = False
        Else
            Me.ToolStripButton8.Enabled = True
            Me.PasteToolStripMenuItem.Enabled = True
            Me.PasteToolStripMenuItem1.Enabled = True
        End If
    End Sub

    Private Sub InterlineaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterlineaToolStripMenuItem.Click
        ' Applies the stored inter value to the selection again without reading the box;
        ' ToolStripTextBox3_Click reads the box first. SelectionCharOffset raises or lowers the
        ' selected characters relative to the baseline.
        Me.RichTextBoxPrintCtrl1.SelectionCharOffset = inter
    End Sub

    Private Sub ToolStripTextBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox3.Click
        ' Val gives 0 for text that is not a number, which puts the selection back on the
        ' baseline.
        inter = Val(Me.ToolStripTextBox3.Text)
        Me.RichTextBoxPrintCtrl1.SelectionCharOffset = inter
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        immagi()
    End Sub
    ''' <summary>
    ''' Inserts a picture at the caret by way of the clipboard. Cancel leaves FileName empty and
    ''' returns without a message, and a load error shows the exception text.
    ''' </summary>
    Private Sub immagi()
        Try
            Dim myfile As String
            OpenFileDialog1.Filter = "File (*.bmp,*.jpg,*.jpeg,*.png,*.tif,*.tiff,*.gif,*.wmf)|*.bmp;*.jpg;*.jpeg;*.png;*.tif;*.tiff;*.gif;*.wmf"
            OpenFileDialog1.FileName = ""
            OpenFileDialog1.ShowDialog()
            myfile = OpenFileDialog1.FileName
            ' A returned name equal to the dialog's control name is reported with lig(93) and
            ' inserts nothing.
            If myfile = "OpenFileDialog1" Then
                myfile = ""
                MessageBox.Show(lig(93), lig(43), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information)
            End If
            If myfile = "" Then Exit Sub
            ' The image travels through the clipboard, so anything copied before is replaced by
            ' the image. The clipboard gets a copy, so the file is released when the loaded image
            ' is disposed.
            Using bitmap As System.Drawing.Bitmap = New System.Drawing.Bitmap(myfile)
                Clipboard.SetImage(New System.Drawing.Bitmap(bitmap))
                Me.RichTextBoxPrintCtrl1.Paste()
            End Using
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(43), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    Private Sub ToolStripMenuItem7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem7.Click
        immagi()
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        immagi()
    End Sub


    ''' <summary>
    ''' Asks for a PDF path, stores the editor's plain text in the shared testo_nuovo, then calls
    ''' PdfManipulation2.xCreateBlankPdf with an A4 page size and that path. Cancel skips all of it.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Try
            Dim myfile As String

            myfile = ""
            SaveFileDialog1.Filter = "File PDF (*.pdf)|*.pdf"
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.ShowDialog()
            myfile = SaveFileDialog1.FileName
            If myfile = "SaveFileDialog1" Then myfile = ""
            If myfile <> "" Then
                'RICO TESTO
                If Clipboard.GetText() = "" Then
                    Me.RichTextBoxPrintCtrl1.SelectAll()
                    Me.RichTextBoxPrintCtrl1.Copy()
                    Me.RichTextBoxPrintCtrl1.DeselectAll()
                End If
                testo_nuovo = Me.RichTextBoxPrintCtrl1.Text

                PdfManipulation2.xCreateBlankPdf(iTextSharp.text.PageSize.A4, myfile)
            End If
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message, lig(43), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    ''' <summary>
    ''' Saves the content as RTF under datamio with a fixed name, which the next call overwrites,
    ''' then asks the shell to print that file with its Print verb in a hidden window. The printer
    ''' picked in PrintDialog1 is copied into PrintDocument1. The shell print starts whether the
    ''' dialog was confirmed or cancelled, and it is carried out by the program registered for .rtf
    ''' files.
    ''' </summary>
    Private Sub stamp()  'PER STAMPA DIRETTA PDF
        Try
            Dim f As String = datamio & "pass_rtf.rtf"
            Me.RichTextBoxPrintCtrl1.SaveFile(f)
            'STAMPANTE
            If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            End If
            'STAMPA VERA E PROPIA
            Dim root As New System.Diagnostics.Process
            root.StartInfo.FileName = f
            root.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            root.StartInfo.Verb = "Print"
            root.Start()
            root = Nothing
        Catch ex As Exception
            MessageBox.Show(lig(96), lig(43), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        Try
            ' Previews PrintDocument1 on the printer named in ToolStripComboBox1. The preview
            ' raises BeginPrint and PrintPage, so it lays out the same pages a print would, and
            ' any error is reported with lig(96).
            Dim previewDialog As PrintPreviewDialog = New PrintPreviewDialog()
            previewDialog.Document = PrintDocument1
            PrintDocument1.PrinterSettings.PrinterName = Me.ToolStripComboBox1.Text
            previewDialog.ShowDialog(Me)
        Catch ef As Exception
            MessageBox.Show(lig(96), lig(43), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' stampa receives the start index, the end index and the page arguments, and its return
        ' value is taken as the first character not yet printed. With 5000 characters, if page 1
        ' returns 2100, HasMorePages is True and page 2 starts at 2100; once a page returns 5000
        ' the job ends.
        stamp0 = Me.RichTextBoxPrintCtrl1.stampa(stamp0, Me.RichTextBoxPrintCtrl1.TextLength, e)
        If stamp0 < Me.RichTextBoxPrintCtrl1.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If
    End Sub
    Private Sub PrintDocument1_BrginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Resetting at the start of each job makes a second preview or print start again at
        ' character 0. Without it, a repeated job would start at TextLength and output only a
        ' blank page.
        stamp0 = 0
    End Sub
    Private Sub inizia()

    End Sub
    ''' <summary>
    ''' Uses the same PrintDocument1 as the preview, so paper and margin choices made here apply to
    ''' the next preview or print. The printer name is taken from the combo box first so that the
    ''' dialog opens on that printer; an error while copying the settings back is ignored.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        ' Set the document property of PageSetupDialog.
        Dim pageSetup1 As PageSetupDialog = New PageSetupDialog()
        ' uses the same PrintDocument as print prev
        pageSetup1.Document = Me.PrintDocument1
        PrintDocument1.PrinterSettings.PrinterName = Me.ToolStripComboBox1.Text
        If pageSetup1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                PrintDocument1.PrinterSettings = pageSetup1.PrinterSettings
            Catch
            End Try
        End If
    End Sub

    Private Sub OPENTXT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OPENTXT.Click
        Dim ope As New OpenFileDialog()
        ope.Filter = "Rich Text Document (*.rtf)|*.rtf|All files (*.*)|*.*"
        ope.CheckFileExists = True
        If ope.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Try
                ' LoadFile without a stream type expects RTF. Any other file throws, the Catch
                ' shows why, and the controls stay as they were.
                Me.RichTextBoxPrintCtrl1.LoadFile(ope.FileName)
                ' acceX turns the controls on but keeps the PDF preview off.
                acceX(True)
            Catch ex As Exception
                MessageBox.Show("Error: " & ex.Message, lig(43), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Choosing a name changes only PrintDocument1's printer. An error is ignored, and the previous
    ''' printer stays in use.
    ''' </summary>
    Private Sub ToolStripComboBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.Click
        Try
            PrintDocument1.PrinterSettings.PrinterName = Me.ToolStripComboBox1.Text
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Fills the printer box with the installed printers and shows the one PrintDocument1 starts
    ''' with, normally the system default. If listing fails, the box stays empty or partly filled
    ''' and no message is shown.
    ''' </summary>
    Private Sub leggi_printer()
        Try
            Me.ToolStripComboBox1.Items.Clear()
            For Each impostante As String In System.Drawing.Printing.PrinterSettings.InstalledPrinters
                Me.ToolStripComboBox1.Items.Add(impostante)
            Next
            Me.ToolStripComboBox1.Text = PrintDocument1.PrinterSettings.PrinterName
        Catch ex As Exception
        End Try
    End Sub
End Class
