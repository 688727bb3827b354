''' <summary>
''' A window known only by the captions carica_form5 gives it; its exit button closes it.
''' </summary>
Public Class Form5
    Inherits Form

    Friend WithEvents Button3 As New Button With {.AutoSize = True}
    Friend WithEvents Button1 As New Button With {.AutoSize = True}
    Friend WithEvents Button2 As New Button With {.AutoSize = True}
    Friend WithEvents Button4 As New Button With {.AutoSize = True}

    Public Sub New()
        Dim pannello As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8)}
        ' Top-down flow shows the buttons in this list's order, so Button3 comes first and
        ' Button4, the closing one, comes last.
        pannello.Controls.AddRange(New Control() {Button3, Button1, Button2, Button4})
        Controls.Add(pannello)
        ClientSize = New Size(300, 200)
    End Sub

    Private Sub Form5_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' carica_form5 runs after the constructor, when all four buttons already exist.
        PLUS_PDF.menu.carica_form5()
    End Sub
    ''' <summary>
    ''' Only Button4 has a handler in this class.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
End Class
