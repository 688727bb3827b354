''' <summary>
''' A window known only by the captions CARICA_FORM4 gives it; its exit button closes it.
''' </summary>
Public Class Form4
    Inherits Form

    Friend WithEvents ToolStripDropDownButton1 As New ToolStripDropDownButton
    ''' <summary>
    ''' GroupBox1 gets only a size, and the flow panel decides its position.
    ''' </summary>
    Friend WithEvents GroupBox1 As New GroupBox With {.Size = New Size(300, 80)}
    ''' <summary>
    ''' RadioButton1 starts checked. Both radio buttons share GroupBox1, so checking one clears the
    ''' other.
    ''' </summary>
    Friend WithEvents RadioButton1 As New RadioButton With {.AutoSize = True, .Location = New Point(12, 22), .Checked = True}
    Friend WithEvents RadioButton2 As New RadioButton With {.AutoSize = True, .Location = New Point(12, 48)}
    Friend WithEvents Label1 As New Label With {.AutoSize = True}
    Friend WithEvents CheckBox2 As New CheckBox With {.AutoSize = True}
    Friend WithEvents CheckBox3 As New CheckBox With {.AutoSize = True}
    Friend WithEvents Button2 As New Button With {.AutoSize = True}
    Friend WithEvents Button4 As New Button With {.AutoSize = True}
    Friend WithEvents Button3 As New Button With {.AutoSize = True}
    Friend WithEvents Button5 As New Button With {.AutoSize = True}
    Friend WithEvents Button1 As New Button With {.AutoSize = True}

    Public Sub New()
        Dim strumenti As New ToolStrip
        strumenti.Items.Add(ToolStripDropDownButton1)
        GroupBox1.Controls.AddRange(New Control() {RadioButton1, RadioButton2})
        Dim pannello As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .Padding = New Padding(8)}
        ' The panel stacks the controls top to bottom in this list's order, so this order, not the
        ' control numbers, sets what appears where.
        pannello.Controls.AddRange(New Control() {GroupBox1, Label1, CheckBox2, CheckBox3, Button2, Button4, Button3, Button5, Button1})
        ' The panel is ahead of strumenti in the z-order, so the toolbar docks to the top first
        ' and the panel fills what is left.
        Controls.AddRange(New Control() {pannello, strumenti})
        ClientSize = New Size(340, 360)
    End Sub

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CARICA_FORM4 runs once the constructor has built every control it may reference.
        PLUS_PDF.menu.CARICA_FORM4()
    End Sub
    ''' <summary>
    ''' Button1 is placed last in the panel and is the only button handled in this class.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
