''' <summary>
''' Window that checks the partita IVA typed in TextBox2 and writes the verdict to Label3. Button1
''' passes only that number to VerificaPartitaIVA, while Button2 also passes TextBox1 to
''' VerificaPartitaIvaVies. Loading calls dirtemp, and Button3 calls elimina.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dirtemp()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If VerificaPartitaIVA(TextBox2.Text) Then
            Label3.Text = "Partita IVA valida"
        Else
            Label3.Text = "Partita IVA non valida"
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Both checks write the same two messages, so Label3 does not show which check gave the
        ' verdict.
        If VerificaPartitaIvaVies(TextBox1.Text, TextBox2.Text) Then
            Label3.Text = "Partita IVA valida"
        Else
            Label3.Text = "Partita IVA non valida"
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        elimina()
    End Sub
End Class
