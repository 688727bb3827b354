Public Class Dialog1
    Inherits Form

    Friend WithEvents OK_Button As New Button With {.Text = "OK", .DialogResult = DialogResult.OK}

    Public Sub New()
        Controls.Add(OK_Button)
        AcceptButton = OK_Button
    End Sub
End Class
