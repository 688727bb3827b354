''' <summary>
''' The HTML album window. Nothing in the program says what it does, so it is a plain window with the caption of
''' its menu item that closes.
''' </summary>
Public Class EditorAlbumHTML

    Private Sub EditorAlbumHTML_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = lig(4)
    End Sub

    Private Sub Chiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chiudi.Click
        Me.Close()
    End Sub

End Class
