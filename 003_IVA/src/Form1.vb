''' <summary>
''' Invoice window. leggi_campi requires the five amount and rate boxes to pass IsNumeric, then
''' copies every field into the shared las array and the amount variables. salva then asks where to
''' write the file. Button1 hands the data to GeneraFatturaPdf and Button2 to filetxt. Either button
''' stops with a message when a number is invalid, and stops silently when the save dialog is
''' cancelled.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dirdeskop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
    End Sub

    ' Riempie variabili dai campi; False (con messaggio) se un importo o un'aliquota non è un numero.
    Private Function leggi_campi() As Boolean
        For Each t As TextBox In {TextBox12, TextBox13, TextBox14, TextBox15, TextBox16}
            If Not IsNumeric(t.Text) Then
                MessageBox.Show("Il valore """ & t.Text & """ non è un numero", "Fattura", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End If
        Next
        Dim campi() As TextBox = {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBox10, TextBox11}
        ' las(3) to las(13) take the eleven text fields in order, while las(0) to las(2) receive
        ' the three rates below.
        For i = 0 To 10
            las(i + 3) = campi(i).Text
        Next
        imponi = TextBox12.Text
        IMPUS = CDec(imponi)
        ' las(0) holds TextBox14 and las(1) holds TextBox13, the same boxes Button1 turns into
        ' ivan and cassax, each with a percent sign appended: "22" becomes "22%".
        las(0) = TextBox14.Text & "%"
        las(1) = TextBox13.Text & "%"
        las(2) = TextBox15.Text & "%"
        spesa = CDec(TextBox16.Text)
        Return True
    End Function

    Private Function salva(ByVal filtro As String) As Boolean
        SaveFileDialog1.InitialDirectory = dirdeskop
        SaveFileDialog1.Filter = filtro
        SaveFileDialog1.FileName = ""
        Return SaveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If Not leggi_campi() OrElse Not salva("File PDF (*.pdf)|*.pdf") Then Exit Sub
        ' Percentages become fractions, so 4 gives 0.04. leggi_campi has already required these
        ' boxes to pass IsNumeric.
        cassax = CDec(TextBox13.Text) / 100
        ivan = CDec(TextBox14.Text) / 100
        rite = CDec(TextBox15.Text) / 100
        Try
            ' Any error while building the PDF is shown in a message box instead of ending the
            ' program.
            GeneraFatturaPdf(IMPUS, SaveFileDialog1.FileName)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fattura", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Not leggi_campi() OrElse Not salva("File di testo (*.txt)|*.txt") Then Exit Sub
        ' Unlike Button1, the rates are passed as typed rather than divided by 100, and no
        ' exception is caught here.
        filetxt(SaveFileDialog1.FileName, IMPUS, CDec(TextBox13.Text), CDec(TextBox14.Text), CDec(TextBox15.Text))
    End Sub
End Class
