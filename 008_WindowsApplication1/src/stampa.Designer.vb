<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class stampa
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(stampa))
        Me.Button1 = New System.Windows.Forms.Button
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.btnStampa = New System.Windows.Forms.Button
        Me.btnAnteprima = New System.Windows.Forms.Button
        Me.impostapagina = New System.Windows.Forms.PageSetupDialog
        Me.stampi = New System.Drawing.Printing.PrintDocument
        Me.Button2 = New System.Windows.Forms.Button
        Me.lista_stampanti = New System.Windows.Forms.ComboBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(179, 153)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(161, 76)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Esci"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button1.UseVisualStyleBackColor = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'btnStampa
        '
        Me.btnStampa.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnStampa.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnStampa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStampa.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnStampa.Image = CType(resources.GetObject("btnStampa.Image"), System.Drawing.Image)
        Me.btnStampa.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnStampa.Location = New System.Drawing.Point(179, 73)
        Me.btnStampa.Name = "btnStampa"
        Me.btnStampa.Size = New System.Drawing.Size(161, 74)
        Me.btnStampa.TabIndex = 7
        Me.btnStampa.Text = "Stampa"
        Me.btnStampa.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnStampa.UseVisualStyleBackColor = False
        '
        'btnAnteprima
        '
        Me.btnAnteprima.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.btnAnteprima.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAnteprima.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnteprima.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.btnAnteprima.Image = CType(resources.GetObject("btnAnteprima.Image"), System.Drawing.Image)
        Me.btnAnteprima.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnAnteprima.Location = New System.Drawing.Point(12, 153)
        Me.btnAnteprima.Name = "btnAnteprima"
        Me.btnAnteprima.Size = New System.Drawing.Size(161, 76)
        Me.btnAnteprima.TabIndex = 6
        Me.btnAnteprima.Text = "Anteprima"
        Me.btnAnteprima.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnAnteprima.UseVisualStyleBackColor = False
        '
        'impostapagina
        '
        Me.impostapagina.Document = Me.stampi
        Me.impostapagina.ShowNetwork = False
        '
        'stampi
        '
        Me.stampi.OriginAtMargins = True
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(12, 73)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(161, 74)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "Imposta Pagina"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = False
        '
        'lista_stampanti
        '
        Me.lista_stampanti.FormattingEnabled = True
        Me.lista_stampanti.Location = New System.Drawing.Point(68, 21)
        Me.lista_stampanti.Name = "lista_stampanti"
        Me.lista_stampanti.Size = New System.Drawing.Size(272, 21)
        Me.lista_stampanti.TabIndex = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'stampa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlDark
        Me.ClientSize = New System.Drawing.Size(352, 261)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lista_stampanti)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnStampa)
        Me.Controls.Add(Me.btnAnteprima)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "stampa"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "..."
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents btnStampa As System.Windows.Forms.Button
    Friend WithEvents btnAnteprima As System.Windows.Forms.Button
    Friend WithEvents impostapagina As System.Windows.Forms.PageSetupDialog
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents stampi As System.Drawing.Printing.PrintDocument
    Friend WithEvents lista_stampanti As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
