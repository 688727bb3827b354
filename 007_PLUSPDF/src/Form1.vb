''' <summary>
''' The PDF image window, known only by the captions carica_menu2 gives it: its menus, toolbar and status
''' bar hold those controls, the print menu opens stampa and the exit items close it.
''' </summary>
Public Class Form1
    Inherits Form

    Friend WithEvents PDFToolStripMenuItem As New ToolStripMenuItem
    Friend WithEvents RTFToolStripMenuItem As New ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As New ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As New ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As New ToolStripMenuItem
    Friend WithEvents AppuntiToolStripMenuItem As New ToolStripMenuItem
    Friend WithEvents CopiaImmagineToolStripMenuItem As New ToolStripMenuItem
    Friend WithEvents stampe As New ToolStripMenuItem
    Friend WithEvents immagine_stampa As New ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As New ToolStripButton
    Friend WithEvents ToolStripButton2 As New ToolStripButton
    Friend WithEvents ToolStripButton3 As New ToolStripButton
    Friend WithEvents ToolStripButton4 As New ToolStripButton
    Friend WithEvents ToolStripButton5 As New ToolStripButton
    Friend WithEvents ToolStripButton6 As New ToolStripButton
    Friend WithEvents ToolStripDropDownButton1 As New ToolStripDropDownButton
    ''' <summary>
    ''' Despite its name, ToolStripStatusLabel1 is a drop-down button like its two neighbours on the
    ''' status bar.
    ''' </summary>
    Friend WithEvents ToolStripStatusLabel1 As New ToolStripDropDownButton
    Friend WithEvents ToolStripDropDownButton2 As New ToolStripDropDownButton
    ''' <summary>
    ''' Label4 and the two check boxes have fixed positions below the menu and toolbar, at y 70, 100
    ''' and 130.
    ''' </summary>
    Friend WithEvents Label4 As New Label With {.AutoSize = True, .Location = New Point(12, 70)}
    Friend WithEvents CheckBox1 As New CheckBox With {.AutoSize = True, .Location = New Point(12, 100)}
    Friend WithEvents ruota90 As New CheckBox With {.AutoSize = True, .Location = New Point(12, 130)}

    Public Sub New()
        Dim barra As New MenuStrip, strumenti As New ToolStrip, stato As New StatusStrip
        ' The File menu is built here from these five items in this order, and
        ' AppuntiToolStripMenuItem and stampe become top-level menus beside it.
        barra.Items.AddRange(New ToolStripItem() {New ToolStripMenuItem("File", Nothing, PDFToolStripMenuItem, RTFToolStripMenuItem, ToolStripMenuItem1, ToolStripMenuItem2, ExitToolStripMenuItem), AppuntiToolStripMenuItem, stampe})
        AppuntiToolStripMenuItem.DropDownItems.Add(CopiaImmagineToolStripMenuItem)
        stampe.DropDownItems.Add(immagine_stampa)
        strumenti.Items.AddRange(New ToolStripItem() {ToolStripButton1, ToolStripButton2, ToolStripButton3, ToolStripButton4, ToolStripButton5, ToolStripButton6})
        stato.Items.AddRange(New ToolStripItem() {ToolStripDropDownButton1, ToolStripStatusLabel1, ToolStripDropDownButton2})
        ' Docking is laid out from the end of this list backwards. stato takes the bottom edge,
        ' barra the top, and strumenti sits under barra.
        Controls.AddRange(New Control() {Label4, CheckBox1, ruota90, strumenti, barra, stato})
        ' Making barra the MainMenuStrip gives it the form's keyboard menu activation with Alt.
        MainMenuStrip = barra
        ' The 640 by 200 client area holds the fixed controls, the lowest of which starts at y
        ' 130.
        ClientSize = New Size(640, 200)
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' carica_menu2 runs after the constructor has built every control, so any of them can be
        ' set.
        PLUS_PDF.menu.carica_menu2()
    End Sub
    Private Sub immagine_stampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles immagine_stampa.Click
        ' stampa is opened modally through its default instance, so this window waits until the
        ' print window closes.
        stampa.ShowDialog()
    End Sub
    ''' <summary>
    ''' One handler serves both the File menu's exit item and the sixth toolbar button.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click, ToolStripButton6.Click
        Me.Close()
    End Sub
End Class
