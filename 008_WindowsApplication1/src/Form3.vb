''' <summary>
''' Shows the image from Form1's PictureBox1 in piczoom on load; Button2 reads it again after Form1
''' changes it, and Button1 closes the form.
''' </summary>
Public Class Form3


    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Button1.Text = lig(7)
        piczoom.Image = Form1.PictureBox1.Image

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Re-reads Form1's current image, since the copy taken at load does not follow later
        ' changes.
        piczoom.Image = Form1.PictureBox1.Image
    End Sub
End Class
