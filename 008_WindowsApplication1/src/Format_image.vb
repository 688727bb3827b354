''' <summary>
''' Scelta del formato pixel per il salvataggio BMP (salvabmp): F_format diventa l'indice di bformat scelto.
''' </summary>
Public Class Format_image

    Private Sub Format_image_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = lig(155)
        ' Each label shows the bit depth of the bformat entry at the same index, so the button
        ' order must match the bformat order.
        Formato0.Text = Image.GetPixelFormatSize(bformat(0)) & " " & lig(156)
        Formato1.Text = Image.GetPixelFormatSize(bformat(1)) & " " & lig(156)
        Formato2.Text = Image.GetPixelFormatSize(bformat(2)) & " " & lig(156)
        Formato3.Text = Image.GetPixelFormatSize(bformat(3)) & " " & lig(156)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' FindIndex returns the position of the checked button, which is used as the bformat
        ' index. If no button is checked, it returns -1.
        F_format = Array.FindIndex({Formato0, Formato1, Formato2, Formato3}, Function(f) f.Checked)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
