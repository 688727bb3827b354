<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A class-level Dim is Private, the same as the fields declared Private here. Until assigned,
    ''' the Boolean fields are False, the Integer fields are 0 and the Point fields are (0,0).
    ''' </summary>
    Dim salvato As Boolean
    Dim ind As Integer
    Dim file As String
    ''' <summary>
    ''' A Font holds a GDI+ handle. Assigning a new Font here does not release the previous one;
    ''' only Dispose does.
    ''' </summary>
    Dim CarattereTesto As Font
    ''' <summary>
    ''' Nothing until a list is assigned, so adding a point before New throws
    ''' NullReferenceException.
    ''' </summary>
    Dim LatiPoligono As List(Of Point)
    Private filtro As String
    ''' <summary>
    ''' Each Bitmap holds unmanaged GDI+ memory, which is released when that bitmap is disposed, not
    ''' when it leaves the list. The field is Nothing until a list is assigned, so an Add before New
    ''' throws NullReferenceException.
    ''' </summary>
    Private CronologiaAnnullamenti As List(Of Bitmap)
    ''' <summary>
    ''' A Graphics made with Graphics.FromImage stays bound to that one bitmap. Putting a new Bitmap
    ''' into a field does not redirect it, so it has to be created again for the new image.
    ''' </summary>
    Dim Grafica As Graphics
    ''' <summary>
    ''' Same binding rule as Grafica: this object keeps drawing to the image it was made from,
    ''' whatever the bitmap fields hold later.
    ''' </summary>
    Dim dis As Graphics
    ''' <summary>
    ''' Shared, so every Form1 instance and any other class reach this one bitmap. A second Form1
    ''' window would work on the same image rather than on its own copy.
    ''' </summary>
    Public Shared Disegno As Bitmap
    ''' <summary>
    ''' Public, so other forms can read or replace it directly. No single method here controls when
    ''' it changes.
    ''' </summary>
    Public qopia As Bitmap
    Dim pipo As String
    Dim p_n As Integer
    ''' <summary>
    ''' Holds Color.Empty (ARGB 0) until assigned, like fondo_colore.
    ''' </summary>
    Dim Colore As Color
    ''' <summary>
    ''' Also Color.Empty until assigned, and that value is already fully transparent.
    ''' </summary>
    Dim colore_trasparente As Color
    ''' <summary>
    ''' Also Color.Empty until assigned, so it is not white until code sets it.
    ''' </summary>
    Dim colore_bianco As Color
    Dim neew As Boolean
    Dim salv As Boolean
    Dim ridx As Integer
    Dim ridy As Integer
    Dim tra_copy As Boolean
    Dim opc1 As Integer
    Dim cfil As String
    Dim point0 As Point
    Dim point1 As Point
    Dim inizio As Point
    Dim inizi As Point
    ''' <summary>
    ''' Declared as a Point, not a Rectangle: it holds one X,Y pair and no size.
    ''' </summary>
    Dim rect As Point
    ''' <summary>
    ''' Starts as Rectangle.Empty: X, Y, Width and Height are all 0, so it covers no pixels until it
    ''' is set.
    ''' </summary>
    Dim rec As Rectangle
    Dim nsel As Integer

    ''' <summary>
    ''' Private, so only this class can add to this container or dispose it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses follow whichever object the field holds. Assigning a new
    ''' control to one of these fields moves those handlers to it and unhooks the old one.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' A ToolStripProgressBar, not a ProgressBar control, so it must live inside a ToolStrip or
    ''' StatusStrip.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    ''' <summary>
    ''' A dialog instance kept on the form remembers FileName and other settings between ShowDialog
    ''' calls.
    ''' </summary>
    Friend WithEvents SalvaImmagine As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' Kept for the form's lifetime, so the last FileName chosen stays set when the dialog is shown
    ''' again.
    ''' </summary>
    Friend WithEvents ApriImmagine As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Apri As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalvaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Modifica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Effetti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LuminositàToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RidimensioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContrastoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScuroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColoriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CronologiaAnnullamentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SvuotaCronologiaAnnullamentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents stampe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents nuovo_file As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Selezione_g As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tutto_s As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Rettangolo_s As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cerchio_s As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Poligono_s As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Deseleziona As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Taglia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Copia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Incolla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Immagine_i As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ritaglia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Testo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpecchioOrizzontaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GrigioToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NegativoToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeppiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreezerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared as a split button despite its name, so it carries a list of drop-down items.
    ''' </summary>
    Friend WithEvents ToolStripButton26 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents GrigioToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NegativoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeppiaToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreezerToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator35 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' A separate save dialog, so its filter and last FileName are kept apart from SalvaImmagine's.
    ''' </summary>
    Friend WithEvents SalvaAltro As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlurToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Declared as a split button despite its name, so it carries a list of drop-down items.
    ''' </summary>
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripSplitButton
    ''' <summary>
    ''' Declared as menu items despite their names, so they can only sit inside a drop-down list,
    ''' not on a tool strip directly.
    ''' </summary>
    Friend WithEvents ToolStripButton29 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton30 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton31 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BlurToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents back_tra As System.Windows.Forms.CheckBox
    Friend WithEvents copia_clipx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents rotate90 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ver_wind As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents framew As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem

End Class
