<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CaricaFilePDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RTFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AppuntiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopiaImmagineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LinguaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EnglishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ItalianoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FranceseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RomanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SpanishToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.InformazioniToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label4 = New System.Windows.Forms.Label
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PDFToolStripMenuItem, Me.AppuntiToolStripMenuItem, Me.LinguaToolStripMenuItem, Me.InformazioniToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(424, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaricaFilePDFToolStripMenuItem, Me.RTFToolStripMenuItem, Me.ToolStripMenuItem1, Me.ExitToolStripMenuItem})
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        Me.PDFToolStripMenuItem.Size = New System.Drawing.Size(68, 20)
        Me.PDFToolStripMenuItem.Text = "File PDF"
        '
        'CaricaFilePDFToolStripMenuItem
        '
        Me.CaricaFilePDFToolStripMenuItem.Name = "CaricaFilePDFToolStripMenuItem"
        Me.CaricaFilePDFToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.CaricaFilePDFToolStripMenuItem.Text = "Carica File PDF"
        '
        'RTFToolStripMenuItem
        '
        Me.RTFToolStripMenuItem.Name = "RTFToolStripMenuItem"
        Me.RTFToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.RTFToolStripMenuItem.Text = "Apri Cartella Immagini"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(200, 22)
        Me.ToolStripMenuItem1.Text = "Salva Immagine"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ExitToolStripMenuItem.Text = "Esci"
        '
        'AppuntiToolStripMenuItem
        '
        Me.AppuntiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopiaImmagineToolStripMenuItem})
        Me.AppuntiToolStripMenuItem.Name = "AppuntiToolStripMenuItem"
        Me.AppuntiToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.AppuntiToolStripMenuItem.Text = "Appunti"
        '
        'CopiaImmagineToolStripMenuItem
        '
        Me.CopiaImmagineToolStripMenuItem.Name = "CopiaImmagineToolStripMenuItem"
        Me.CopiaImmagineToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.CopiaImmagineToolStripMenuItem.Text = "Copia Immagine"
        '
        'LinguaToolStripMenuItem
        '
        Me.LinguaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnglishToolStripMenuItem, Me.ItalianoToolStripMenuItem, Me.FranceseToolStripMenuItem, Me.RomanToolStripMenuItem, Me.SpanishToolStripMenuItem})
        Me.LinguaToolStripMenuItem.Name = "LinguaToolStripMenuItem"
        Me.LinguaToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.LinguaToolStripMenuItem.Text = "Lingua"
        '
        'EnglishToolStripMenuItem
        '
        Me.EnglishToolStripMenuItem.Name = "EnglishToolStripMenuItem"
        Me.EnglishToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.EnglishToolStripMenuItem.Text = "English"
        '
        'ItalianoToolStripMenuItem
        '
        Me.ItalianoToolStripMenuItem.Name = "ItalianoToolStripMenuItem"
        Me.ItalianoToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.ItalianoToolStripMenuItem.Text = "Italiano"
        '
        'FranceseToolStripMenuItem
        '
        Me.FranceseToolStripMenuItem.Name = "FranceseToolStripMenuItem"
        Me.FranceseToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.FranceseToolStripMenuItem.Text = "Francese"
        '
        'RomanToolStripMenuItem
        '
        Me.RomanToolStripMenuItem.Name = "RomanToolStripMenuItem"
        Me.RomanToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.RomanToolStripMenuItem.Text = "Roman"
        '
        'SpanishToolStripMenuItem
        '
        Me.SpanishToolStripMenuItem.Name = "SpanishToolStripMenuItem"
        Me.SpanishToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.SpanishToolStripMenuItem.Text = "Spanish"
        '
        'InformazioniToolStripMenuItem
        '
        Me.InformazioniToolStripMenuItem.Name = "InformazioniToolStripMenuItem"
        Me.InformazioniToolStripMenuItem.Size = New System.Drawing.Size(96, 20)
        Me.InformazioniToolStripMenuItem.Text = "Informazioni"
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(12, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(400, 29)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Immagine copiata in APPUNTI"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(12, 40)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(262, 17)
        Me.CheckBox1.TabIndex = 1
        Me.CheckBox1.Text = "Elimina File/ Dir alla chiusura del programma"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(424, 121)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Image PDF"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents PDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaricaFilePDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RTFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AppuntiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiaImmagineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItalianoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FranceseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RomanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpanishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InformazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
End Class
