''' <summary>
''' Preview of the PDF whose path is in ante, shown in a web browser.
''' </summary>
Public Class Dialog1
    Inherits Form

    Friend WithEvents WebBrowser1 As New WebBrowser With {.Dock = DockStyle.Fill}
    Friend WithEvents OK_Button As New Button With {.Text = "OK"}
    Friend WithEvents Cancel_Button As New Button With {.Text = "Cancel"}

    Public Sub New()
        Dim pulsanti As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .FlowDirection = FlowDirection.RightToLeft, .AutoSize = True}
        ' With right-to-left flow, Cancel, added first, sits at the right edge and OK sits to its
        ' left.
        pulsanti.Controls.AddRange(New Control() {Cancel_Button, OK_Button})
        ' WebBrowser1 is added first, so it is at the front of the z-order. WinForms docks from
        ' the back, so the bottom panel claims its strip before the browser fills the rest.
        Controls.AddRange(New Control() {WebBrowser1, pulsanti})
        ' Enter and Escape trigger OK and Cancel, whose handlers set DialogResult and close the
        ' dialog.
        AcceptButton = OK_Button
        CancelButton = Cancel_Button
        ClientSize = New Size(700, 560)
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
    End Sub

    Private Sub Dialog1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' ante is read only here, so it must be set before the dialog is shown. Changing it
        ' afterwards does not reload the page.
        WebBrowser1.Navigate(ante)
    End Sub
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
