<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Format_image
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.Formato0 = New System.Windows.Forms.RadioButton
        Me.Formato1 = New System.Windows.Forms.RadioButton
        Me.Formato2 = New System.Windows.Forms.RadioButton
        Me.Formato3 = New System.Windows.Forms.RadioButton
        Me.OK_Button = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Profondità colore"
        '
        'Formato0
        '
        Me.Formato0.AutoSize = True
        Me.Formato0.Location = New System.Drawing.Point(15, 32)
        Me.Formato0.Name = "Formato0"
        Me.Formato0.TabIndex = 0
        '
        'Formato1
        '
        Me.Formato1.AutoSize = True
        Me.Formato1.Checked = True
        Me.Formato1.Location = New System.Drawing.Point(15, 55)
        Me.Formato1.Name = "Formato1"
        Me.Formato1.TabIndex = 1
        Me.Formato1.TabStop = True
        '
        'Formato2
        '
        Me.Formato2.AutoSize = True
        Me.Formato2.Location = New System.Drawing.Point(15, 78)
        Me.Formato2.Name = "Formato2"
        Me.Formato2.TabIndex = 2
        '
        'Formato3
        '
        Me.Formato3.AutoSize = True
        Me.Formato3.Location = New System.Drawing.Point(15, 101)
        Me.Formato3.Name = "Formato3"
        Me.Formato3.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(129, 130)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 4
        Me.OK_Button.Text = "OK"
        '
        'Format_image
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(208, 165)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Formato0)
        Me.Controls.Add(Me.Formato1)
        Me.Controls.Add(Me.Formato2)
        Me.Controls.Add(Me.Formato3)
        Me.Controls.Add(Me.OK_Button)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Format_image"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BMP"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Formato0 As System.Windows.Forms.RadioButton
    Friend WithEvents Formato1 As System.Windows.Forms.RadioButton
    Friend WithEvents Formato2 As System.Windows.Forms.RadioButton
    Friend WithEvents Formato3 As System.Windows.Forms.RadioButton
    Friend WithEvents OK_Button As System.Windows.Forms.Button

End Class
