''' <summary>
''' A window known only by the captions CARICA_FORM8 gives it; its exit button closes it.
''' </summary>
Public Class Form8
    Inherits Form

    ''' <summary>
    ''' This is the toolbar's only item, and it gets no text here.
    ''' </summary>
    Friend WithEvents ToolStripDropDownButton1 As New ToolStripDropDownButton
    Friend WithEvents Label5 As New Label With {.AutoSize = True}
    Friend WithEvents Label3 As New Label With {.AutoSize = True}
    Friend WithEvents Label4 As New Label With {.AutoSize = True}
    Friend WithEvents Button2 As New Button With {.AutoSize = True}
    Friend WithEvents Button3 As New Button With {.AutoSize = True}
    Friend WithEvents Button5 As New Button With {.AutoSize = True}
    Friend WithEvents Button4 As New Button With {.AutoSize = True}
    Friend WithEvents Button6 As New Button With {.AutoSize = True}

    Public Sub New()
        Dim strumenti As New ToolStrip
        strumenti.Items.Add(ToolStripDropDownButton1)
        Dim pannello As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8)}
        ' Controls flow top to bottom in this order, which keeps Button5 before Button4 and puts
        ' Button6, the closing button, last.
        pannello.Controls.AddRange(New Control() {Label5, Label3, Label4, Button2, Button3, Button5, Button4, Button6})
        ' pannello is ahead in the z-order and docks after strumenti, so the toolbar keeps the top
        ' edge and the panel fills the rest.
        Controls.AddRange(New Control() {pannello, strumenti})
        ClientSize = New Size(340, 260)
    End Sub

    Private Sub Form8_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CARICA_FORM8 runs after the constructor has built the controls.
        PLUS_PDF.menu.CARICA_FORM8()
    End Sub
    ''' <summary>
    ''' Only Button6 is handled in this class.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Me.Close()
    End Sub
End Class
