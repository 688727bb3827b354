Public Class Form7
    Dim indos As Integer
    Dim lingu As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Texts are reloaded only when the chosen index differs from the stored one, so confirming
        ' the current language just closes.
        If Not (indos = c_lingua) Then
            c_lingua = indos
            lingua = lista.SelectedItem.ToString
            car()
            PLUS_PDF.menu.carica_splash()
        End If
        Me.Close()
    End Sub

    Private Sub Form7_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'prende l'indice della lingua nella lista
        indos = c_lingua
        'lo mette evidenzianto la voce nella list box
        lista.SelectedIndex = indos
        'prende la lingua italiano, english, francaise
        lingu = lingua
        'pone il titolo della form nella lingua corrente
        Me.Text = lingua & "...."


    End Sub

    Private Sub lista_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lista.SelectedIndexChanged
        ' This also fires when Load sets SelectedIndex, so indos equals c_lingua until the user
        ' picks another entry.
        indos = lista.SelectedIndex
        lingua = lista.SelectedItem.ToString
    End Sub

    Private Sub Form7_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Closed without OK after another pick: the language saved at Load comes back.
        If Not (indos = c_lingua) Then lingua = lingu
    End Sub
End Class
