''' <summary>
''' A window known only by the captions carica_form6 gives it; its exit button closes it.
''' </summary>
Public Class Form6
    Inherits Form

    ''' <summary>
    ''' The eight labels have AutoSize on, so each grows to fit whatever text it is given.
    ''' </summary>
    Friend WithEvents Label2 As New Label With {.AutoSize = True}
    Friend WithEvents Label4 As New Label With {.AutoSize = True}
    Friend WithEvents Label6 As New Label With {.AutoSize = True}
    Friend WithEvents Label7 As New Label With {.AutoSize = True}
    Friend WithEvents Label8 As New Label With {.AutoSize = True}
    Friend WithEvents Label9 As New Label With {.AutoSize = True}
    Friend WithEvents Label11 As New Label With {.AutoSize = True}
    Friend WithEvents Label12 As New Label With {.AutoSize = True}
    Friend WithEvents CheckBox1 As New CheckBox With {.AutoSize = True}
    Friend WithEvents Button3 As New Button With {.AutoSize = True}
    Friend WithEvents Button1 As New Button With {.AutoSize = True}
    Friend WithEvents Button2 As New Button With {.AutoSize = True}
    Friend WithEvents Button4 As New Button With {.AutoSize = True}

    Public Sub New()
        Dim pannello As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8)}
        ' All thirteen controls flow top to bottom in this order: the eight labels, then the
        ' checkbox, then the buttons with Button4, the closing one, last.
        pannello.Controls.AddRange(New Control() {Label2, Label4, Label6, Label7, Label8, Label9, Label11, Label12, CheckBox1, Button3, Button1, Button2, Button4})
        Controls.Add(pannello)
        ClientSize = New Size(340, 300)
    End Sub

    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' carica_form6 runs after the constructor has created every control.
        PLUS_PDF.menu.carica_form6()
    End Sub
    ''' <summary>
    ''' Button4 closes the window, and no other button is handled in this class.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
End Class
