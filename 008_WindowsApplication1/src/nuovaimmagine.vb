''' <summary>
''' Dialog that collects the width, height and background colour for a new image. On load it fills
''' its captions from lig by index and selects the first size preset, which fills the size fields.
''' The radio buttons and the colour picker keep ColoreSfondo current. OK stores the size in w and
''' h, copies it into Form1's TextBox1 and TextBox2, and closes the dialog.
''' </summary>
Public Class nuovaimmagine

    ''' <summary>
    ''' Stays White until a radio button or the colour picker changes it.
    ''' </summary>
    Public ColoreSfondo As Color = Color.White


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        w = CInt(Me.Larghezza.Value)
        h = CInt(Me.Altezza.Value)
        ' Str adds a leading space for positive numbers, so 640 becomes " 640".
        Form1.TextBox1.Text() = Str(w)
        Form1.TextBox2.Text() = Str(h)
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub NuovaImmagine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        nuovy()
        ' When the index actually changes, SelectedIndexChanged fires, so the dialog opens with
        ' 640 x 480.
        Modelli.SelectedIndex = 0
    End Sub
    Private Sub nuovy()
        Try
            Me.Text = lig(2)
            Colore_Personalizzato.Text = lig(164)

            Label5.Text = lig(158)
            Label1.Text = lig(159)
            Label3.Text = lig(160)
            Label6.Text = lig(161)
            Colore_Bianco.Text = lig(162)
            Colore_Trasparente.Text = lig(163)
            CambiaColorePersonalizzato.Text = lig(165)


            Cancel_Button.Text = lig(105)

        Catch ex As Exception
            MessageBox.Show("Error..." & ex.Message)
        End Try

    End Sub


    Private Sub Modelli_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Modelli.SelectedIndexChanged
        ' From case 4 on, each preset's width becomes the next preset's height (3508 x 4960, then
        ' 2480 x 3508). An index outside 0 to 7 leaves both values as they are.
        Select Case Modelli.SelectedIndex
            Case 0 : Larghezza.Value = 640 : Altezza.Value = 480
            Case 1 : Larghezza.Value = 800 : Altezza.Value = 600
            Case 2 : Larghezza.Value = 1024 : Altezza.Value = 768
            Case 3 : Larghezza.Value = 1600 : Altezza.Value = 1200
            Case 4 : Larghezza.Value = 3508 : Altezza.Value = 4960
            Case 5 : Larghezza.Value = 2480 : Altezza.Value = 3508
            Case 6 : Larghezza.Value = 1754 : Altezza.Value = 2480
            Case 7 : Larghezza.Value = 1240 : Altezza.Value = 1754
        End Select
    End Sub

    ''' <summary>
    ''' Both the radio being cleared and the one being set raise this event, so the nested checks
    ''' act only on whichever is checked now.
    ''' </summary>
    Private Sub ColoreSfondo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Colore_Bianco.CheckedChanged, Colore_Trasparente.CheckedChanged, Colore_Personalizzato.CheckedChanged
        If Colore_Bianco.Checked = True Then
            ColoreSfondo = Color.White
            ColorePersonalizzato.Enabled = False
            CambiaColorePersonalizzato.Enabled = False
        Else
            If Colore_Trasparente.Checked = True Then
                ColoreSfondo = Color.Transparent
                ColorePersonalizzato.Enabled = False
                CambiaColorePersonalizzato.Enabled = False
            Else
                If Colore_Personalizzato.Checked = True Then
                    ' Reuses the swatch's current colour, so choosing custom again restores the
                    ' last colour picked.
                    ColoreSfondo = ColorePersonalizzato.BackColor
                    ColorePersonalizzato.Enabled = True
                    CambiaColorePersonalizzato.Enabled = True
                End If
            End If
        End If
    End Sub

    Private Sub CambiaColorePersonalizzato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CambiaColorePersonalizzato.Click
        If SelezionaColorePersonalizzato.ShowDialog = Windows.Forms.DialogResult.OK Then
            ColorePersonalizzato.BackColor = SelezionaColorePersonalizzato.Color
            ColoreSfondo = SelezionaColorePersonalizzato.Color
        End If
    End Sub

End Class
