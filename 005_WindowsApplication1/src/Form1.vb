''' <summary>
''' Main window. Loading sets datamiox to the user's application-data folder and then calls leggi,
''' showing any error instead of stopping. The checkbox stores its state in eli, and each language
''' menu item hands a fixed code to check_elimina.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The trailing backslash lets file names be appended directly.
            datamiox = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\"
            ' leggi reads datamiox, so the path has to be set before this call.
            leggi()
        Catch ex As Exception
            MessageBox.Show("Error: " + ex.Message)
        End Try
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Close raises the form's normal closing events, unlike End.
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Checked gives -1, the value leggi and scriveini keep for eli.
        eli = CheckBox1.Checked
    End Sub

    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        ' Each language item passes its own code: English 1, Italiano 2, Roman 3, Francese 4,
        ' Spanish 6. No item uses 5, so the code is not the item's position in the menu.
        check_elimina(1)
    End Sub

    Private Sub ItalianoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItalianoToolStripMenuItem.Click
        check_elimina(2)
    End Sub

    Private Sub FranceseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FranceseToolStripMenuItem.Click
        check_elimina(4)
    End Sub

    Private Sub RomanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RomanToolStripMenuItem.Click
        check_elimina(3)
    End Sub

    Private Sub SpanishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpanishToolStripMenuItem.Click
        check_elimina(6)
    End Sub
End Class
