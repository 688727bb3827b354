''' <summary>
''' The image print window, known only by the captions carica_form9 gives it; its exit button closes it.
''' </summary>
Public Class stampa
    Inherits Form

    Friend WithEvents btnAnteprima As New Button With {.AutoSize = True}
    Friend WithEvents btnStampa As New Button With {.AutoSize = True}
    Friend WithEvents Button1 As New Button With {.AutoSize = True}

    Public Sub New()
        Dim pannello As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8)}
        pannello.Controls.AddRange(New Control() {btnAnteprima, btnStampa, Button1})
        Controls.Add(pannello)
        ClientSize = New Size(260, 140)
    End Sub

    Private Sub stampa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PLUS_PDF.menu.carica_form9()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
