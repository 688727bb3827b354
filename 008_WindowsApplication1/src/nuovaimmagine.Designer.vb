<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class nuovaimmagine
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.CambiaColorePersonalizzato = New System.Windows.Forms.Button
        Me.ColorePersonalizzato = New System.Windows.Forms.PictureBox
        Me.Colore_Personalizzato = New System.Windows.Forms.RadioButton
        Me.Colore_Trasparente = New System.Windows.Forms.RadioButton
        Me.Colore_Bianco = New System.Windows.Forms.RadioButton
        Me.Label6 = New System.Windows.Forms.Label
        Me.Modelli = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Altezza = New System.Windows.Forms.NumericUpDown
        Me.SelezionaColorePersonalizzato = New System.Windows.Forms.ColorDialog
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Larghezza = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.ColorePersonalizzato, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Altezza, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Larghezza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.CambiaColorePersonalizzato)
        Me.Panel1.Controls.Add(Me.ColorePersonalizzato)
        Me.Panel1.Controls.Add(Me.Colore_Personalizzato)
        Me.Panel1.Controls.Add(Me.Colore_Trasparente)
        Me.Panel1.Controls.Add(Me.Colore_Bianco)
        Me.Panel1.Location = New System.Drawing.Point(15, 101)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(426, 69)
        Me.Panel1.TabIndex = 23
        '
        'CambiaColorePersonalizzato
        '
        Me.CambiaColorePersonalizzato.BackColor = System.Drawing.SystemColors.Window
        Me.CambiaColorePersonalizzato.Enabled = False
        Me.CambiaColorePersonalizzato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CambiaColorePersonalizzato.ForeColor = System.Drawing.SystemColors.WindowText
        Me.CambiaColorePersonalizzato.Location = New System.Drawing.Point(215, 44)
        Me.CambiaColorePersonalizzato.Name = "CambiaColorePersonalizzato"
        Me.CambiaColorePersonalizzato.Size = New System.Drawing.Size(75, 22)
        Me.CambiaColorePersonalizzato.TabIndex = 17
        Me.CambiaColorePersonalizzato.Text = "Cambia..."
        Me.CambiaColorePersonalizzato.UseVisualStyleBackColor = False
        '
        'ColorePersonalizzato
        '
        Me.ColorePersonalizzato.BackColor = System.Drawing.Color.Blue
        Me.ColorePersonalizzato.Enabled = False
        Me.ColorePersonalizzato.Location = New System.Drawing.Point(183, 44)
        Me.ColorePersonalizzato.Name = "ColorePersonalizzato"
        Me.ColorePersonalizzato.Size = New System.Drawing.Size(17, 17)
        Me.ColorePersonalizzato.TabIndex = 16
        Me.ColorePersonalizzato.TabStop = False
        '
        'Colore_Personalizzato
        '
        Me.Colore_Personalizzato.AutoSize = True
        Me.Colore_Personalizzato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Colore_Personalizzato.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Colore_Personalizzato.Location = New System.Drawing.Point(3, 49)
        Me.Colore_Personalizzato.Name = "Colore_Personalizzato"
        Me.Colore_Personalizzato.Size = New System.Drawing.Size(107, 17)
        Me.Colore_Personalizzato.TabIndex = 15
        Me.Colore_Personalizzato.Text = "Personalizzato"
        Me.Colore_Personalizzato.UseVisualStyleBackColor = True
        '
        'Colore_Trasparente
        '
        Me.Colore_Trasparente.AutoSize = True
        Me.Colore_Trasparente.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Colore_Trasparente.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Colore_Trasparente.Location = New System.Drawing.Point(3, 26)
        Me.Colore_Trasparente.Name = "Colore_Trasparente"
        Me.Colore_Trasparente.Size = New System.Drawing.Size(93, 17)
        Me.Colore_Trasparente.TabIndex = 14
        Me.Colore_Trasparente.Text = "Trasparente"
        Me.Colore_Trasparente.UseVisualStyleBackColor = True
        '
        'Colore_Bianco
        '
        Me.Colore_Bianco.AutoSize = True
        Me.Colore_Bianco.Checked = True
        Me.Colore_Bianco.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Colore_Bianco.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Colore_Bianco.Location = New System.Drawing.Point(3, 3)
        Me.Colore_Bianco.Name = "Colore_Bianco"
        Me.Colore_Bianco.Size = New System.Drawing.Size(64, 17)
        Me.Colore_Bianco.TabIndex = 13
        Me.Colore_Bianco.TabStop = True
        Me.Colore_Bianco.Text = "Bianco"
        Me.Colore_Bianco.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label6.Location = New System.Drawing.Point(12, 84)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Sfondo:"
        '
        'Modelli
        '
        Me.Modelli.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Modelli.FormattingEnabled = True
        Me.Modelli.Items.AddRange(New Object() {"648 x 480", "800 x 600", "1024 x 768", "1600 x 1200", "A3 (3508 x 4960)", "A4 (2480 x 3508)", "A5 (1754 x 2480)", "A6 (1240 x 1754)"})
        Me.Modelli.Location = New System.Drawing.Point(132, 6)
        Me.Modelli.Name = "Modelli"
        Me.Modelli.Size = New System.Drawing.Size(309, 21)
        Me.Modelli.TabIndex = 21
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label5.Location = New System.Drawing.Point(12, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(95, 13)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Modelli dimensioni:"
        '
        'Altezza
        '
        Me.Altezza.Location = New System.Drawing.Point(132, 57)
        Me.Altezza.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Altezza.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Altezza.Name = "Altezza"
        Me.Altezza.Size = New System.Drawing.Size(309, 20)
        Me.Altezza.TabIndex = 19
        Me.Altezza.Value = New Decimal(New Integer() {480, 0, 0, 0})
        '
        'SelezionaColorePersonalizzato
        '
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.BackColor = System.Drawing.Color.White
        Me.OK_Button.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.OK_Button.Location = New System.Drawing.Point(148, 185)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        Me.OK_Button.UseVisualStyleBackColor = False
        '
        'Larghezza
        '
        Me.Larghezza.Location = New System.Drawing.Point(132, 31)
        Me.Larghezza.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.Larghezza.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.Larghezza.Name = "Larghezza"
        Me.Larghezza.Size = New System.Drawing.Size(309, 20)
        Me.Larghezza.TabIndex = 18
        Me.Larghezza.Value = New Decimal(New Integer() {648, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoEllipsis = True
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label3.Location = New System.Drawing.Point(30, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "Altezza:"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.BackColor = System.Drawing.Color.White
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Cancel_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_Button.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Cancel_Button.Location = New System.Drawing.Point(238, 185)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Annulla"
        Me.Cancel_Button.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoEllipsis = True
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Label1.Location = New System.Drawing.Point(22, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(59, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Larghezza:"
        '
        'nuovaimmagine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(453, 223)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Modelli)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Altezza)
        Me.Controls.Add(Me.Larghezza)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "nuovaimmagine"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nuova Immagine"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ColorePersonalizzato, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Altezza, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Larghezza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents CambiaColorePersonalizzato As System.Windows.Forms.Button
    Friend WithEvents ColorePersonalizzato As System.Windows.Forms.PictureBox
    Friend WithEvents Colore_Personalizzato As System.Windows.Forms.RadioButton
    Friend WithEvents Colore_Trasparente As System.Windows.Forms.RadioButton
    Friend WithEvents Colore_Bianco As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Modelli As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Altezza As System.Windows.Forms.NumericUpDown
    Friend WithEvents SelezionaColorePersonalizzato As System.Windows.Forms.ColorDialog
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Larghezza As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
