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
    Private filtro As String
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
    Dim file_istantanea As String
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar
        Me.SalvaImmagine = New System.Windows.Forms.SaveFileDialog
        Me.ApriImmagine = New System.Windows.Forms.OpenFileDialog
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.esci = New System.Windows.Forms.ToolStripMenuItem
        Me.Apri = New System.Windows.Forms.ToolStripMenuItem
        Me.SalvaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EsciToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Modifica = New System.Windows.Forms.ToolStripMenuItem
        Me.Effetti = New System.Windows.Forms.ToolStripMenuItem
        Me.LuminositàToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RidimensioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContrastoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScuroToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColoriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CronologiaAnnullamentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SvuotaCronologiaAnnullamentiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TrackBar3 = New System.Windows.Forms.TrackBar
        Me.TrackBar2 = New System.Windows.Forms.TrackBar
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.TrackBar4 = New System.Windows.Forms.TrackBar
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.stampe = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.nuovo_file = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.Selezione_g = New System.Windows.Forms.ToolStripMenuItem
        Me.Tutto_s = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.Rettangolo_s = New System.Windows.Forms.ToolStripMenuItem
        Me.Cerchio_s = New System.Windows.Forms.ToolStripMenuItem
        Me.Poligono_s = New System.Windows.Forms.ToolStripMenuItem
        Me.Deseleziona = New System.Windows.Forms.ToolStripMenuItem
        Me.Taglia = New System.Windows.Forms.ToolStripMenuItem
        Me.Copia = New System.Windows.Forms.ToolStripMenuItem
        Me.Incolla = New System.Windows.Forms.ToolStripMenuItem
        Me.Immagine_i = New System.Windows.Forms.ToolStripMenuItem
        Me.Ritaglia = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator
        Me.Testo = New System.Windows.Forms.ToolStripMenuItem
        Me.SpecchioOrizzontaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator34 = New System.Windows.Forms.ToolStripSeparator
        Me.GrigioToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.NegativoToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SeppiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FreezerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripSplitButton
        Me.GrigioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NegativoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SeppiaToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.FreezerToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator35 = New System.Windows.Forms.ToolStripSeparator
        Me.SalvaAltro = New System.Windows.Forms.SaveFileDialog
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem
        Me.BlurToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripSplitButton
        Me.ToolStripButton29 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton30 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton31 = New System.Windows.Forms.ToolStripMenuItem
        Me.BlurToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem
        Me.SToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.back_tra = New System.Windows.Forms.CheckBox
        Me.copia_clipx = New System.Windows.Forms.ToolStripMenuItem
        Me.rotate90 = New System.Windows.Forms.ToolStripMenuItem
        Me.ver_wind = New System.Windows.Forms.ToolStripStatusLabel
        Me.framew = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem
        Me.FontToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ruota = New System.Windows.Forms.ToolStripMenuItem
        Me.Ruota90ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Ruota180ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RuoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Opzioni = New System.Windows.Forms.ToolStripMenuItem
        Me.ColoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator
        Me.ScannerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WebcameraToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.ZoomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ZoomEstensioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ROSSO = New System.Windows.Forms.Label
        Me.a = New System.Windows.Forms.TrackBar
        Me.b = New System.Windows.Forms.TrackBar
        Me.v = New System.Windows.Forms.TrackBar
        Me.r = New System.Windows.Forms.TrackBar
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.ALFA = New System.Windows.Forms.Label
        Me.BLU = New System.Windows.Forms.Label
        Me.VERDE = New System.Windows.Forms.Label
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.azione = New System.Windows.Forms.ToolStripStatusLabel
        Me.OpzioniColoriToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ColoraImmagineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Informazioni = New System.Windows.Forms.ToolStripMenuItem
        Me.InfoFile = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator12 = New System.Windows.Forms.ToolStripSeparator
        Me.Infoprog = New System.Windows.Forms.ToolStripMenuItem
        Me.ImmagineVuotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem
        Me.SenzaMarginiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConMarginiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TrackBar5 = New System.Windows.Forms.TrackBar
        Me.Sostiure = New System.Windows.Forms.ToolStripMenuItem
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.TrackBar6 = New System.Windows.Forms.TrackBar
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.SelezionaCarattere = New System.Windows.Forms.FontDialog
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.annullascrivi = New System.Windows.Forms.Button
        Me.Scrivi = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.tipocarattere = New System.Windows.Forms.Label
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.CAD = New System.Windows.Forms.ToolStripMenuItem
        Me.svuotaAppunti = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator13 = New System.Windows.Forms.ToolStripSeparator
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.coordi = New System.Windows.Forms.ToolStripStatusLabel
        Me.forma = New System.Windows.Forms.ToolStripMenuItem
        Me.IMPORTA = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenAltri = New System.Windows.Forms.OpenFileDialog
        Me.ToolStripSeparator14 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton
        Me.RettangoloToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EllisseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.DeselezioneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripSplitButton
        Me.SostituireImmagineClipboardToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IncollaImmagineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip3 = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator22 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.SenzaMrginiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConMarginiToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator24 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator25 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator26 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator27 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton
        Me.ToolStrip4 = New System.Windows.Forms.ToolStrip
        Me.ToolStripSeparator28 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator30 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton2 = New System.Windows.Forms.ToolStripDropDownButton
        Me.OpzioniColoriToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ColoraImmagineToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.SostituireColoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.deforma = New System.Windows.Forms.CheckBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.BlurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BlueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YellowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.YellowToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem
        Me.Pictu = New System.Windows.Forms.PictureBox
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.catturapdf = New System.Windows.Forms.ToolStripMenuItem
        Me.mnurecenti = New System.Windows.Forms.ToolStripMenuItem
        Me.direco = New System.Windows.Forms.ToolStripStatusLabel
        Me.clipo = New System.Windows.Forms.PictureBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.ToolStripSeparator32 = New System.Windows.Forms.ToolStripSeparator
        Me.VerticaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OrizzontaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripSplitButton
        Me.Ruota90ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ruota180ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.Ruota270ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator33 = New System.Windows.Forms.ToolStripSeparator
        Me.SpecchioVerticaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.v, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pictu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clipo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.ToolStrip3.SuspendLayout()
        Me.ToolStrip4.SuspendLayout()
        Me.SuspendLayout()
        Me.Panel1.Controls.Add(Me.Panel5)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.Panel4)
        Me.Panel1.Controls.Add(Me.clipo)
        Me.Panel1.Controls.Add(Me.Pictu)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel1.Size = New System.Drawing.Size(250, 560)
        Me.Panel1.Name = "Panel1"
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButton3, Me.ToolStripButton4, Me.ToolStripButton2, Me.ToolStripSeparator1, Me.ToolStripButton5, Me.ToolStripSeparator15, Me.ToolStripButton6, Me.ToolStripButton7, Me.ToolStripButton8, Me.ToolStripSeparator17, Me.ToolStripButton9, Me.ToolStripButton10, Me.ToolStripSeparator18, Me.ToolStripButton19, Me.ToolStripSeparator19, Me.ToolStripButton11})
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Text = "Apri"
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Text = "Salva"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgressBar1, Me.azione, Me.coordi, Me.direco, Me.ver_wind, Me.framew})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 678)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.ProgressBar1.Maximum = 100
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.AutoScroll = True
        Me.Panel2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.esci, Me.Modifica, Me.Effetti, Me.Ruota, Me.Opzioni, Me.ZoomToolStripMenuItem, Me.Informazioni})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.esci.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.nuovo_file, Me.Apri, Me.IMPORTA, Me.ToolStripSeparator2, Me.SalvaToolStripMenuItem, Me.ToolStripMenuItem5, Me.ToolStripMenuItem8, Me.ToolStripSeparator3, Me.ToolStripMenuItem2, Me.catturapdf, Me.ToolStripSeparator4, Me.stampe, Me.ToolStripSeparator6, Me.mnurecenti, Me.ToolStripSeparator7, Me.ScannerToolStripMenuItem, Me.WebcameraToolStripMenuItem, Me.ToolStripSeparator5, Me.EsciToolStripMenuItem})
        Me.esci.Name = "esci"
        Me.esci.Text = "File"
        Me.Apri.Name = "Apri"
        Me.Apri.Text = "Apri..."
        Me.SalvaToolStripMenuItem.Name = "SalvaToolStripMenuItem"
        Me.SalvaToolStripMenuItem.Text = "Salva con nome..."
        Me.EsciToolStripMenuItem.Name = "EsciToolStripMenuItem"
        Me.EsciToolStripMenuItem.Text = "Esci"
        Me.Modifica.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CronologiaAnnullamentiToolStripMenuItem, Me.SvuotaCronologiaAnnullamentiToolStripMenuItem, Me.ToolStripSeparator10, Me.Selezione_g, Me.ToolStripSeparator13, Me.svuotaAppunti, Me.copia_clipx, Me.Taglia, Me.Copia, Me.Incolla, Me.Ritaglia, Me.ToolStripSeparator14, Me.forma, Me.ToolStripMenuItem9})
        Me.Modifica.Name = "Modifica"
        Me.Modifica.Text = "Modifica"
        Me.Effetti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrigioToolStripMenuItem1, Me.NegativoToolStripMenuItem1, Me.SeppiaToolStripMenuItem, Me.FreezerToolStripMenuItem, Me.LuminositàToolStripMenuItem, Me.ScuroToolStripMenuItem, Me.ContrastoToolStripMenuItem, Me.BlurToolStripMenuItem1, Me.SToolStripMenuItem, Me.BlurToolStripMenuItem, Me.ToolStripSeparator34, Me.ColoriToolStripMenuItem, Me.ToolStripMenuItem3, Me.RidimensioneToolStripMenuItem, Me.Testo})
        Me.Effetti.Name = "Effetti"
        Me.Effetti.Text = "Effetti"
        Me.LuminositàToolStripMenuItem.Name = "LuminositàToolStripMenuItem"
        Me.LuminositàToolStripMenuItem.Text = "Più luminoso"
        Me.RidimensioneToolStripMenuItem.Name = "RidimensioneToolStripMenuItem"
        Me.RidimensioneToolStripMenuItem.Text = "Ridimensiona..."
        Me.ContrastoToolStripMenuItem.Name = "ContrastoToolStripMenuItem"
        Me.ContrastoToolStripMenuItem.Text = "Contrasto"
        Me.ScuroToolStripMenuItem.Name = "ScuroToolStripMenuItem"
        Me.ScuroToolStripMenuItem.Text = "Più scuro"
        Me.ColoriToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpzioniColoriToolStripMenuItem, Me.ColoraImmagineToolStripMenuItem, Me.Sostiure})
        Me.ColoriToolStripMenuItem.Name = "ColoriToolStripMenuItem"
        Me.ColoriToolStripMenuItem.Text = "Colori"
        Me.CronologiaAnnullamentiToolStripMenuItem.Name = "CronologiaAnnullamentiToolStripMenuItem"
        Me.CronologiaAnnullamentiToolStripMenuItem.Text = "Cronologia annullamenti"
        Me.SvuotaCronologiaAnnullamentiToolStripMenuItem.Name = "SvuotaCronologiaAnnullamentiToolStripMenuItem"
        Me.SvuotaCronologiaAnnullamentiToolStripMenuItem.Text = "Svuota cronologia annullamenti"
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.TrackBar1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.TrackBar2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.TrackBar3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TrackBar4)
        Me.GroupBox2.Controls.Add(Me.PictureBox3)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button3)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Size = New System.Drawing.Size(244, 440)
        Me.GroupBox2.Text = "Opzioni colori"
        Me.GroupBox2.Visible = False
        Me.GroupBox2.Name = "GroupBox2"
        Me.TrackBar3.Location = New System.Drawing.Point(8, 136)
        Me.TrackBar3.Maximum = 10
        Me.TrackBar3.Size = New System.Drawing.Size(228, 45)
        Me.TrackBar3.Value = 1
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar2.Location = New System.Drawing.Point(8, 86)
        Me.TrackBar2.Maximum = 10
        Me.TrackBar2.Size = New System.Drawing.Size(228, 45)
        Me.TrackBar2.Value = 1
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar1.Location = New System.Drawing.Point(8, 36)
        Me.TrackBar1.Maximum = 10
        Me.TrackBar1.Size = New System.Drawing.Size(228, 45)
        Me.TrackBar1.Value = 1
        Me.TrackBar1.Name = "TrackBar1"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 170)
        Me.Label4.Text = "Alfa"
        Me.Label4.Name = "Label4"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 120)
        Me.Label3.Text = "Blu"
        Me.Label3.Name = "Label3"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 70)
        Me.Label2.Text = "Verde"
        Me.Label2.Name = "Label2"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 20)
        Me.Label1.Text = "Rosso"
        Me.Label1.Name = "Label1"
        Me.TrackBar4.Location = New System.Drawing.Point(8, 186)
        Me.TrackBar4.Maximum = 10
        Me.TrackBar4.Size = New System.Drawing.Size(228, 45)
        Me.TrackBar4.Value = 1
        Me.TrackBar4.Name = "TrackBar4"
        Me.Button3.Location = New System.Drawing.Point(126, 380)
        Me.Button3.Size = New System.Drawing.Size(110, 23)
        Me.Button3.Text = "Annulla"
        Me.Button3.Name = "Button3"
        Me.Button2.Location = New System.Drawing.Point(8, 380)
        Me.Button2.Size = New System.Drawing.Size(110, 23)
        Me.Button2.Text = "Applica"
        Me.Button2.Name = "Button2"
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(8, 222)
        Me.PictureBox3.Size = New System.Drawing.Size(228, 150)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.Name = "PictureBox3"
        Me.stampe.Name = "stampe"
        Me.stampe.Text = "Stampa..."
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.nuovo_file.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ImmagineVuotaToolStripMenuItem})
        Me.nuovo_file.Name = "nuovo_file"
        Me.nuovo_file.Text = "Nuovo"
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.Selezione_g.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Tutto_s, Me.ToolStripSeparator8, Me.Rettangolo_s, Me.Cerchio_s, Me.Poligono_s, Me.Deseleziona})
        Me.Selezione_g.Name = "Selezione_g"
        Me.Selezione_g.Text = "Selezione"
        Me.Tutto_s.Name = "Tutto_s"
        Me.Tutto_s.Text = "Tutto"
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.Rettangolo_s.Name = "Rettangolo_s"
        Me.Rettangolo_s.Text = "Rettangolo"
        Me.Cerchio_s.Name = "Cerchio_s"
        Me.Cerchio_s.Text = "Ellisse"
        Me.Poligono_s.Name = "Poligono_s"
        Me.Poligono_s.Text = "Poligono"
        Me.Deseleziona.Name = "Deseleziona"
        Me.Deseleziona.Text = "Deseleziona"
        Me.Taglia.Name = "Taglia"
        Me.Taglia.Text = "Taglia"
        Me.Copia.Name = "Copia"
        Me.Copia.Text = "Copia"
        Me.Incolla.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Immagine_i, Me.ToolStripMenuItem1})
        Me.Incolla.Name = "Incolla"
        Me.Incolla.Text = "Incolla"
        Me.Immagine_i.Name = "Immagine_i"
        Me.Immagine_i.Text = "Come nuova immagine"
        Me.Ritaglia.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SenzaMarginiToolStripMenuItem, Me.ConMarginiToolStripMenuItem})
        Me.Ritaglia.Name = "Ritaglia"
        Me.Ritaglia.Text = "Ritaglia"
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.Testo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FontToolStripMenuItem})
        Me.Testo.Name = "Testo"
        Me.Testo.Text = "Testo"
        Me.SpecchioOrizzontaleToolStripMenuItem.Name = "SpecchioOrizzontaleToolStripMenuItem"
        Me.SpecchioOrizzontaleToolStripMenuItem.Text = "Specchio orizzontale"
        Me.ToolStripSeparator34.Name = "ToolStripSeparator34"
        Me.GrigioToolStripMenuItem1.Name = "GrigioToolStripMenuItem1"
        Me.GrigioToolStripMenuItem1.Text = "Scala di grigi"
        Me.NegativoToolStripMenuItem1.Name = "NegativoToolStripMenuItem1"
        Me.NegativoToolStripMenuItem1.Text = "Negativo"
        Me.SeppiaToolStripMenuItem.Name = "SeppiaToolStripMenuItem"
        Me.SeppiaToolStripMenuItem.Text = "Seppia"
        Me.FreezerToolStripMenuItem.Name = "FreezerToolStripMenuItem"
        Me.FreezerToolStripMenuItem.Text = "Freezer"
        Me.ToolStripButton26.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrigioToolStripMenuItem, Me.NegativoToolStripMenuItem, Me.SeppiaToolStripMenuItem1, Me.FreezerToolStripMenuItem1})
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Text = "Filtri colore"
        Me.GrigioToolStripMenuItem.Name = "GrigioToolStripMenuItem"
        Me.GrigioToolStripMenuItem.Text = "Scala di grigi"
        Me.NegativoToolStripMenuItem.Name = "NegativoToolStripMenuItem"
        Me.NegativoToolStripMenuItem.Text = "Negativo"
        Me.SeppiaToolStripMenuItem1.Name = "SeppiaToolStripMenuItem1"
        Me.SeppiaToolStripMenuItem1.Text = "Seppia"
        Me.FreezerToolStripMenuItem1.Name = "FreezerToolStripMenuItem1"
        Me.FreezerToolStripMenuItem1.Text = "Freezer"
        Me.ToolStripSeparator35.Name = "ToolStripSeparator35"
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Text = "Salva in altri formati..."
        Me.BlurToolStripMenuItem1.Name = "BlurToolStripMenuItem1"
        Me.BlurToolStripMenuItem1.Text = "Sfoca"
        Me.ToolStripButton18.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton29, Me.ToolStripButton30, Me.ToolStripButton31, Me.ToolStripSeparator35, Me.BlurToolStripMenuItem2, Me.ToolStripMenuItem6})
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Text = "Effetti"
        Me.ToolStripButton29.Name = "ToolStripButton29"
        Me.ToolStripButton29.Text = "Più luminoso"
        Me.ToolStripButton30.Name = "ToolStripButton30"
        Me.ToolStripButton30.Text = "Più scuro"
        Me.ToolStripButton31.Name = "ToolStripButton31"
        Me.ToolStripButton31.Text = "Contrasto"
        Me.BlurToolStripMenuItem2.Name = "BlurToolStripMenuItem2"
        Me.BlurToolStripMenuItem2.Text = "Sfoca"
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Text = "Nitidezza"
        Me.SToolStripMenuItem.Name = "SToolStripMenuItem"
        Me.SToolStripMenuItem.Text = "Nitidezza"
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Text = "Copia File (Clipboard)"
        Me.back_tra.Location = New System.Drawing.Point(6, 390)
        Me.back_tra.Size = New System.Drawing.Size(230, 20)
        Me.back_tra.Text = "Sfondo trasparente"
        Me.back_tra.Name = "back_tra"
        Me.copia_clipx.Name = "copia_clipx"
        Me.copia_clipx.Text = "Copia File (Clipboard)"
        Me.rotate90.Name = "rotate90"
        Me.rotate90.Text = "Ruota -90°"
        Me.ver_wind.Name = "ver_wind"
        Me.ver_wind.Text = ""
        Me.framew.Name = "framew"
        Me.framew.Text = ""
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Text = "Riempi fuori dalla selezione"
        Me.FontToolStripMenuItem.Name = "FontToolStripMenuItem"
        Me.FontToolStripMenuItem.Text = "Scrivi testo..."
        Me.Ruota.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ruota90ToolStripMenuItem, Me.Ruota180ToolStripMenuItem, Me.RuoToolStripMenuItem, Me.rotate90, Me.ToolStripSeparator32, Me.VerticaleToolStripMenuItem, Me.OrizzontaleToolStripMenuItem})
        Me.Ruota.Name = "Ruota"
        Me.Ruota.Text = "Ruota"
        Me.Ruota90ToolStripMenuItem.Name = "Ruota90ToolStripMenuItem"
        Me.Ruota90ToolStripMenuItem.Text = "Ruota 90°"
        Me.Ruota180ToolStripMenuItem.Name = "Ruota180ToolStripMenuItem"
        Me.Ruota180ToolStripMenuItem.Text = "Ruota 180°"
        Me.RuoToolStripMenuItem.Name = "RuoToolStripMenuItem"
        Me.RuoToolStripMenuItem.Text = "Ruota 270°"
        Me.Opzioni.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ColoreToolStripMenuItem, Me.ToolStripSeparator11, Me.CAD})
        Me.Opzioni.Name = "Opzioni"
        Me.Opzioni.Text = "Opzioni"
        Me.ColoreToolStripMenuItem.Name = "ColoreToolStripMenuItem"
        Me.ColoreToolStripMenuItem.Text = "Colore trasparente"
        Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
        Me.ScannerToolStripMenuItem.Name = "ScannerToolStripMenuItem"
        Me.ScannerToolStripMenuItem.Text = "Scanner..."
        Me.WebcameraToolStripMenuItem.Name = "WebcameraToolStripMenuItem"
        Me.WebcameraToolStripMenuItem.Text = "Webcam..."
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.TextBox2)
        Me.GroupBox1.Controls.Add(Me.deforma)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Size = New System.Drawing.Size(244, 150)
        Me.GroupBox1.Text = "Ridimensiona"
        Me.GroupBox1.Visible = False
        Me.GroupBox1.Name = "GroupBox1"
        Me.Button1.Location = New System.Drawing.Point(10, 84)
        Me.Button1.Size = New System.Drawing.Size(100, 23)
        Me.Button1.Text = "OK"
        Me.Button1.Name = "Button1"
        Me.TextBox2.Location = New System.Drawing.Point(120, 22)
        Me.TextBox2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox1.Location = New System.Drawing.Point(10, 22)
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.Name = "TextBox1"
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Size = New System.Drawing.Size(400, 300)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Normal
        Me.PictureBox1.Name = "PictureBox1"
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel3.Location = New System.Drawing.Point(6, 226)
        Me.Panel3.Size = New System.Drawing.Size(230, 130)
        Me.Panel3.Name = "Panel3"
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.Name = "PictureBox2"
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        Me.Timer2.Interval = 50
        Me.Button4.Enabled = False
        Me.Button4.Location = New System.Drawing.Point(126, 362)
        Me.Button4.Size = New System.Drawing.Size(110, 23)
        Me.Button4.Text = "Incolla"
        Me.Button4.Name = "Button4"
        Me.Button5.Location = New System.Drawing.Point(120, 84)
        Me.Button5.Size = New System.Drawing.Size(100, 23)
        Me.Button5.Text = "Annulla"
        Me.Button5.Name = "Button5"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(36, 498)
        Me.Label5.Text = "0,0"
        Me.Label5.Name = "Label5"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(150, 498)
        Me.Label8.Text = "0,0"
        Me.Label8.Name = "Label8"
        Me.ZoomToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZoomEstensioneToolStripMenuItem})
        Me.ZoomToolStripMenuItem.Name = "ZoomToolStripMenuItem"
        Me.ZoomToolStripMenuItem.Text = "Zoom"
        Me.ZoomEstensioneToolStripMenuItem.Name = "ZoomEstensioneToolStripMenuItem"
        Me.ZoomEstensioneToolStripMenuItem.Text = "Finestra zoom..."
        Me.ROSSO.AutoSize = True
        Me.ROSSO.Location = New System.Drawing.Point(6, 8)
        Me.ROSSO.Text = "R"
        Me.ROSSO.Name = "ROSSO"
        Me.a.Location = New System.Drawing.Point(22, 122)
        Me.a.Maximum = 255
        Me.a.Size = New System.Drawing.Size(214, 45)
        Me.a.TickFrequency = 16
        Me.a.Value = 255
        Me.a.Name = "a"
        Me.b.Location = New System.Drawing.Point(22, 82)
        Me.b.Maximum = 255
        Me.b.Size = New System.Drawing.Size(214, 45)
        Me.b.TickFrequency = 16
        Me.b.Name = "b"
        Me.v.Location = New System.Drawing.Point(22, 42)
        Me.v.Maximum = 255
        Me.v.Size = New System.Drawing.Size(214, 45)
        Me.v.TickFrequency = 16
        Me.v.Name = "v"
        Me.r.Location = New System.Drawing.Point(22, 2)
        Me.r.Maximum = 255
        Me.r.Size = New System.Drawing.Size(214, 45)
        Me.r.TickFrequency = 16
        Me.r.Name = "r"
        Me.PictureBox5.BackColor = System.Drawing.Color.Black
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Location = New System.Drawing.Point(6, 170)
        Me.PictureBox5.Size = New System.Drawing.Size(60, 40)
        Me.PictureBox5.Name = "PictureBox5"
        Me.ALFA.AutoSize = True
        Me.ALFA.Location = New System.Drawing.Point(6, 128)
        Me.ALFA.Text = "A"
        Me.ALFA.Name = "ALFA"
        Me.BLU.AutoSize = True
        Me.BLU.Location = New System.Drawing.Point(6, 88)
        Me.BLU.Text = "B"
        Me.BLU.Name = "BLU"
        Me.VERDE.AutoSize = True
        Me.VERDE.Location = New System.Drawing.Point(6, 48)
        Me.VERDE.Text = "V"
        Me.VERDE.Name = "VERDE"
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Text = "Nella selezione"
        Me.azione.Name = "azione"
        Me.azione.Text = "....."
        Me.OpzioniColoriToolStripMenuItem.Name = "OpzioniColoriToolStripMenuItem"
        Me.OpzioniColoriToolStripMenuItem.Text = "Opzioni colori..."
        Me.ColoraImmagineToolStripMenuItem.Name = "ColoraImmagineToolStripMenuItem"
        Me.ColoraImmagineToolStripMenuItem.Text = "Colora immagine"
        Me.Informazioni.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfoFile, Me.ToolStripMenuItem4, Me.ToolStripSeparator12, Me.Infoprog})
        Me.Informazioni.Name = "Informazioni"
        Me.Informazioni.Text = "?"
        Me.InfoFile.Name = "InfoFile"
        Me.InfoFile.Text = "Informazioni file"
        Me.ToolStripSeparator12.Name = "ToolStripSeparator12"
        Me.Infoprog.Name = "Infoprog"
        Me.Infoprog.Text = "Informazioni su Image TorsaLor..."
        Me.ImmagineVuotaToolStripMenuItem.Name = "ImmagineVuotaToolStripMenuItem"
        Me.ImmagineVuotaToolStripMenuItem.Text = "Immagine vuota..."
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Text = "Album HTML..."
        Me.SenzaMarginiToolStripMenuItem.Name = "SenzaMarginiToolStripMenuItem"
        Me.SenzaMarginiToolStripMenuItem.Text = "Senza margini"
        Me.ConMarginiToolStripMenuItem.Name = "ConMarginiToolStripMenuItem"
        Me.ConMarginiToolStripMenuItem.Text = "Con margini"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 498)
        Me.Label9.Text = "Da:"
        Me.Label9.Name = "Label9"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(120, 498)
        Me.Label10.Text = "A:"
        Me.Label10.Name = "Label10"
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Text = "Opacità..."
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.TrackBar5)
        Me.GroupBox3.Controls.Add(Me.PictureBox4)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Size = New System.Drawing.Size(244, 300)
        Me.GroupBox3.Text = "Opacità"
        Me.GroupBox3.Visible = False
        Me.GroupBox3.Name = "GroupBox3"
        Me.Button6.Location = New System.Drawing.Point(126, 246)
        Me.Button6.Size = New System.Drawing.Size(110, 23)
        Me.Button6.Text = "Annulla"
        Me.Button6.Name = "Button6"
        Me.Button7.Location = New System.Drawing.Point(8, 246)
        Me.Button7.Size = New System.Drawing.Size(110, 23)
        Me.Button7.Text = "Applica"
        Me.Button7.Name = "Button7"
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Location = New System.Drawing.Point(8, 88)
        Me.PictureBox4.Size = New System.Drawing.Size(228, 150)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox4.Name = "PictureBox4"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(8, 20)
        Me.Label13.Text = "Opacità"
        Me.Label13.Name = "Label13"
        Me.TrackBar5.Location = New System.Drawing.Point(8, 38)
        Me.TrackBar5.Maximum = 255
        Me.TrackBar5.Size = New System.Drawing.Size(228, 45)
        Me.TrackBar5.TickFrequency = 16
        Me.TrackBar5.Value = 200
        Me.TrackBar5.Name = "TrackBar5"
        Me.Sostiure.Name = "Sostiure"
        Me.Sostiure.Text = "Sostituisci colore..."
        Me.CheckBox1.Location = New System.Drawing.Point(6, 412)
        Me.CheckBox1.Size = New System.Drawing.Size(230, 20)
        Me.CheckBox1.Text = "Opacità incollando"
        Me.CheckBox1.Name = "CheckBox1"
        Me.TrackBar6.Location = New System.Drawing.Point(6, 434)
        Me.TrackBar6.Maximum = 255
        Me.TrackBar6.Size = New System.Drawing.Size(230, 45)
        Me.TrackBar6.TickFrequency = 16
        Me.TrackBar6.Value = 200
        Me.TrackBar6.Name = "TrackBar6"
        Me.Button8.Location = New System.Drawing.Point(6, 362)
        Me.Button8.Size = New System.Drawing.Size(110, 23)
        Me.Button8.Text = "Copia"
        Me.Button8.Name = "Button8"
        Me.Button9.Location = New System.Drawing.Point(72, 196)
        Me.Button9.Size = New System.Drawing.Size(165, 23)
        Me.Button9.Text = "Trasparente"
        Me.Button9.Name = "Button9"
        Me.Panel4.Controls.Add(Me.GroupBox4)
        Me.Panel4.Controls.Add(Me.Scrivi)
        Me.Panel4.Controls.Add(Me.annullascrivi)
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Size = New System.Drawing.Size(244, 200)
        Me.Panel4.Visible = False
        Me.Panel4.Name = "Panel4"
        Me.annullascrivi.Location = New System.Drawing.Point(126, 130)
        Me.annullascrivi.Size = New System.Drawing.Size(110, 23)
        Me.annullascrivi.Text = "Annulla"
        Me.annullascrivi.Name = "annullascrivi"
        Me.Scrivi.Location = New System.Drawing.Point(8, 130)
        Me.Scrivi.Size = New System.Drawing.Size(110, 23)
        Me.Scrivi.Text = "Scrivi"
        Me.Scrivi.Name = "Scrivi"
        Me.TextBox3.Location = New System.Drawing.Point(8, 20)
        Me.TextBox3.Size = New System.Drawing.Size(222, 20)
        Me.TextBox3.Name = "TextBox3"
        Me.Button10.Location = New System.Drawing.Point(8, 48)
        Me.Button10.Size = New System.Drawing.Size(100, 23)
        Me.Button10.Text = "Carattere..."
        Me.Button10.Name = "Button10"
        Me.GroupBox4.Controls.Add(Me.TextBox3)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox4.Controls.Add(Me.tipocarattere)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Size = New System.Drawing.Size(238, 120)
        Me.GroupBox4.Text = "Testo"
        Me.GroupBox4.Name = "GroupBox4"
        Me.tipocarattere.Location = New System.Drawing.Point(8, 80)
        Me.tipocarattere.Size = New System.Drawing.Size(222, 30)
        Me.tipocarattere.Text = ""
        Me.tipocarattere.Name = "tipocarattere"
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Text = "Informazioni colore"
        Me.CAD.Name = "CAD"
        Me.CAD.Text = "Raster CAD..."
        Me.svuotaAppunti.Name = "svuotaAppunti"
        Me.svuotaAppunti.Text = "Svuota appunti"
        Me.ToolStripSeparator13.Name = "ToolStripSeparator13"
        Me.Timer3.Interval = 1000
        Me.Timer4.Interval = 1000
        Me.coordi.Name = "coordi"
        Me.coordi.Text = "0,0"
        Me.forma.Name = "forma"
        Me.forma.Text = "Rettangolo/Ellisse"
        Me.IMPORTA.Name = "IMPORTA"
        Me.IMPORTA.Text = "Importa immagine..."
        Me.ToolStripSeparator14.Name = "ToolStripSeparator14"
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Text = "Nuovo"
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Text = "Importa"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Text = "Stampa"
        Me.Panel5.Controls.Add(Me.ROSSO)
        Me.Panel5.Controls.Add(Me.r)
        Me.Panel5.Controls.Add(Me.VERDE)
        Me.Panel5.Controls.Add(Me.v)
        Me.Panel5.Controls.Add(Me.BLU)
        Me.Panel5.Controls.Add(Me.b)
        Me.Panel5.Controls.Add(Me.ALFA)
        Me.Panel5.Controls.Add(Me.a)
        Me.Panel5.Controls.Add(Me.PictureBox5)
        Me.Panel5.Controls.Add(Me.Button11)
        Me.Panel5.Controls.Add(Me.Button9)
        Me.Panel5.Controls.Add(Me.Panel3)
        Me.Panel5.Controls.Add(Me.Button8)
        Me.Panel5.Controls.Add(Me.Button4)
        Me.Panel5.Controls.Add(Me.back_tra)
        Me.Panel5.Controls.Add(Me.CheckBox1)
        Me.Panel5.Controls.Add(Me.TrackBar6)
        Me.Panel5.Controls.Add(Me.CheckBox2)
        Me.Panel5.Controls.Add(Me.Label9)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label8)
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Size = New System.Drawing.Size(244, 520)
        Me.Panel5.Name = "Panel5"
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSplitButton1, Me.ToolStripSeparator20, Me.ToolStripButton12, Me.ToolStripButton13, Me.ToolStripSeparator21, Me.ToolStripButton14})
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStripSplitButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RettangoloToolStripMenuItem, Me.EllisseToolStripMenuItem, Me.ToolStripSeparator16, Me.DeselezioneToolStripMenuItem, Me.ToolStripMenuItem7})
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Text = "Selezione"
        Me.RettangoloToolStripMenuItem.Name = "RettangoloToolStripMenuItem"
        Me.RettangoloToolStripMenuItem.Text = "Rettangolo"
        Me.EllisseToolStripMenuItem.Name = "EllisseToolStripMenuItem"
        Me.EllisseToolStripMenuItem.Text = "Ellisse"
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.DeselezioneToolStripMenuItem.Name = "DeselezioneToolStripMenuItem"
        Me.DeselezioneToolStripMenuItem.Text = "Deseleziona"
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Text = "Scanner"
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Text = "Webcam"
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Text = "CAD"
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Text = "Info file"
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Text = "Info colore"
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Text = "Esci"
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Text = "Tutto"
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Text = "Svuota appunti"
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Text = "Copia"
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.ToolStripButton14.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SostituireImmagineClipboardToolStripMenuItem, Me.IncollaImmagineToolStripMenuItem})
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Text = "Incolla"
        Me.SostituireImmagineClipboardToolStripMenuItem.Name = "SostituireImmagineClipboardToolStripMenuItem"
        Me.SostituireImmagineClipboardToolStripMenuItem.Text = "Come nuova immagine"
        Me.IncollaImmagineToolStripMenuItem.Name = "IncollaImmagineToolStripMenuItem"
        Me.IncollaImmagineToolStripMenuItem.Text = "Nella selezione"
        Me.ToolStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton15, Me.ToolStripSeparator22, Me.ToolStripButton16, Me.ToolStripSeparator23, Me.ToolStripDropDownButton1, Me.ToolStripSeparator24, Me.ToolStripButton20, Me.ToolStripButton21, Me.ToolStripButton22, Me.ToolStripButton23, Me.ToolStripSeparator25, Me.ToolStripButton25, Me.ToolStripSeparator26, Me.ToolStripButton17, Me.ToolStripSeparator27})
        Me.ToolStrip3.Name = "ToolStrip3"
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Text = "Testo"
        Me.ToolStripSeparator22.Name = "ToolStripSeparator22"
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Text = "Taglia"
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SenzaMrginiToolStripMenuItem, Me.ConMarginiToolStripMenuItem1})
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Text = "Ritaglia"
        Me.SenzaMrginiToolStripMenuItem.Name = "SenzaMrginiToolStripMenuItem"
        Me.SenzaMrginiToolStripMenuItem.Text = "Senza margini"
        Me.ConMarginiToolStripMenuItem1.Name = "ConMarginiToolStripMenuItem1"
        Me.ConMarginiToolStripMenuItem1.Text = "Con margini"
        Me.ToolStripSeparator24.Name = "ToolStripSeparator24"
        Me.ToolStripSeparator25.Name = "ToolStripSeparator25"
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Text = "Opacità"
        Me.ToolStripSeparator26.Name = "ToolStripSeparator26"
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Text = "Rettangolo/Ellisse"
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Text = "Ridimensiona"
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Text = "Colore trasparente"
        Me.ToolStripSeparator27.Name = "ToolStripSeparator27"
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Text = "Zoom"
        Me.ToolStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripDropDownButton2, Me.ToolStripSeparator28, Me.ToolStripButton26, Me.ToolStripSeparator30, Me.ToolStripButton18})
        Me.ToolStrip4.Name = "ToolStrip4"
        Me.ToolStripSeparator28.Name = "ToolStripSeparator28"
        Me.ToolStripSeparator30.Name = "ToolStripSeparator30"
        Me.ToolStripDropDownButton2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpzioniColoriToolStripMenuItem1, Me.ColoraImmagineToolStripMenuItem1, Me.SostituireColoreToolStripMenuItem})
        Me.ToolStripDropDownButton2.Name = "ToolStripDropDownButton2"
        Me.ToolStripDropDownButton2.Text = "Colori"
        Me.OpzioniColoriToolStripMenuItem1.Name = "OpzioniColoriToolStripMenuItem1"
        Me.OpzioniColoriToolStripMenuItem1.Text = "Opzioni colori..."
        Me.ColoraImmagineToolStripMenuItem1.Name = "ColoraImmagineToolStripMenuItem1"
        Me.ColoraImmagineToolStripMenuItem1.Text = "Colora immagine"
        Me.SostituireColoreToolStripMenuItem.Name = "SostituireColoreToolStripMenuItem"
        Me.SostituireColoreToolStripMenuItem.Text = "Sostituisci colore..."
        Me.deforma.Checked = True
        Me.deforma.Location = New System.Drawing.Point(10, 52)
        Me.deforma.Size = New System.Drawing.Size(220, 20)
        Me.deforma.Text = "Mantieni le proporzioni"
        Me.deforma.Name = "deforma"
        Me.Button11.Location = New System.Drawing.Point(72, 170)
        Me.Button11.Size = New System.Drawing.Size(80, 23)
        Me.Button11.Text = "Colore..."
        Me.Button11.Name = "Button11"
        Me.BlurToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BlueToolStripMenuItem, Me.RedToolStripMenuItem, Me.YellowToolStripMenuItem, Me.YellowToolStripMenuItem1})
        Me.BlurToolStripMenuItem.Name = "BlurToolStripMenuItem"
        Me.BlurToolStripMenuItem.Text = "Filtri colore"
        Me.BlueToolStripMenuItem.Name = "BlueToolStripMenuItem"
        Me.BlueToolStripMenuItem.Text = "Blu"
        Me.RedToolStripMenuItem.Name = "RedToolStripMenuItem"
        Me.RedToolStripMenuItem.Text = "Rosso"
        Me.YellowToolStripMenuItem.Name = "YellowToolStripMenuItem"
        Me.YellowToolStripMenuItem.Text = "Giallo"
        Me.YellowToolStripMenuItem1.Name = "YellowToolStripMenuItem1"
        Me.YellowToolStripMenuItem1.Text = "Giallo caldo"
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Text = "Esporta in PDF.."
        Me.Pictu.Location = New System.Drawing.Point(26, 530)
        Me.Pictu.Size = New System.Drawing.Size(20, 20)
        Me.Pictu.Visible = False
        Me.Pictu.Name = "Pictu"
        Me.Timer5.Interval = 1000
        Me.catturapdf.Name = "catturapdf"
        Me.catturapdf.Text = "Cattura immagini da PDF...."
        Me.mnurecenti.Name = "mnurecenti"
        Me.mnurecenti.Text = "File recenti"
        Me.direco.Name = "direco"
        Me.direco.Text = ""
        Me.clipo.Location = New System.Drawing.Point(3, 530)
        Me.clipo.Size = New System.Drawing.Size(20, 20)
        Me.clipo.Visible = False
        Me.clipo.Name = "clipo"
        Me.CheckBox2.Checked = True
        Me.CheckBox2.Location = New System.Drawing.Point(6, 474)
        Me.CheckBox2.Size = New System.Drawing.Size(230, 20)
        Me.CheckBox2.Text = "Mantieni le proporzioni"
        Me.CheckBox2.Name = "CheckBox2"
        Me.ToolStripSeparator32.Name = "ToolStripSeparator32"
        Me.VerticaleToolStripMenuItem.Name = "VerticaleToolStripMenuItem"
        Me.VerticaleToolStripMenuItem.Text = "Specchio verticale"
        Me.OrizzontaleToolStripMenuItem.Name = "OrizzontaleToolStripMenuItem"
        Me.OrizzontaleToolStripMenuItem.Text = "Specchio orizzontale"
        Me.ToolStripButton17.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Ruota90ToolStripMenuItem1, Me.Ruota180ToolStripMenuItem1, Me.Ruota270ToolStripMenuItem, Me.ToolStripSeparator33, Me.SpecchioVerticaleToolStripMenuItem, Me.SpecchioOrizzontaleToolStripMenuItem})
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Text = "Ruota"
        Me.Ruota90ToolStripMenuItem1.Name = "Ruota90ToolStripMenuItem1"
        Me.Ruota90ToolStripMenuItem1.Text = "Ruota 90°"
        Me.Ruota180ToolStripMenuItem1.Name = "Ruota180ToolStripMenuItem1"
        Me.Ruota180ToolStripMenuItem1.Text = "Ruota 180°"
        Me.Ruota270ToolStripMenuItem.Name = "Ruota270ToolStripMenuItem"
        Me.Ruota270ToolStripMenuItem.Text = "Ruota 270°"
        Me.ToolStripSeparator33.Name = "ToolStripSeparator33"
        Me.SpecchioVerticaleToolStripMenuItem.Name = "SpecchioVerticaleToolStripMenuItem"
        Me.SpecchioVerticaleToolStripMenuItem.Text = "Specchio verticale"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 700)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip4)
        Me.Controls.Add(Me.ToolStrip3)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Image TorsaLor"
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.v, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pictu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clipo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip4.ResumeLayout(False)
        Me.ToolStrip4.PerformLayout()
        Me.ToolStrip3.ResumeLayout(False)
        Me.ToolStrip3.PerformLayout()
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    ''' <summary>
    ''' With WithEvents, Handles clauses follow whichever object the field holds. Assigning a new
    ''' control to one of these fields moves those handlers to it and unhooks the old one.
    ''' </summary>
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Items appear in the order of the AddRange array, not the numbers in their names: Apri
    ''' (ToolStripButton1), Nuovo (3), Importa (4), Salva (2), then Stampa, Scanner, Webcam, CAD,
    ''' Info file, Info colore, Copia File (Clipboard) and Esci, with separators between groups.
    ''' </summary>
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Docks to the bottom, the StatusStrip default. Its items run ProgressBar1 (0 to 100), azione,
    ''' coordi, direco, ver_wind and framew, so a new status label shows where it is placed in that
    ''' AddRange array.
    ''' </summary>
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
    ''' <summary>
    ''' Docked Fill and added to the form's Controls first, so it is at the front of the z-order and
    ''' laid out last. The menu, the four tool strips, the status strip and the right-hand Panel1
    ''' take their edges first, and this panel gets the rest. AutoScroll adds scroll bars once
    ''' PictureBox1 grows past the visible area.
    ''' </summary>
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    ''' <summary>
    ''' Set as the form's MainMenuStrip. Its top-level menus run File (the esci item), Modifica,
    ''' Effetti, Ruota, Opzioni, Zoom and ?.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    ''' <summary>
    ''' Despite its name this is the File menu itself. The Esci command is EsciToolStripMenuItem,
    ''' the last of its nineteen entries.
    ''' </summary>
    Friend WithEvents esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Apri As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its text is Salva con nome.... The toolbar's Salva is the separate ToolStripButton2, and
    ''' ToolStripMenuItem5 (Salva in altri formati...) comes right after this item.
    ''' </summary>
    Friend WithEvents SalvaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Modifica As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Effetti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LuminositàToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RidimensioneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContrastoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ScuroToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Holds Opzioni colori, Colora immagine and Sostiure. ToolStripDropDownButton2 on ToolStrip4
    ''' shows the same three commands through its own item objects, so a change to one list is not
    ''' mirrored in the other.
    ''' </summary>
    Friend WithEvents ColoriToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CronologiaAnnullamentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SvuotaCronologiaAnnullamentiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Placed at (3,3) in Panel1 like GroupBox1, GroupBox3, Panel4 and Panel5, and hidden at start.
    ''' Panel1 received Panel5 and GroupBox1 before it, so they stay in front of it. Panel5, at
    ''' 244x520, covers this 244x440 box unless Panel5 is hidden or this box is brought forward.
    ''' </summary>
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' From top to bottom the sliders are TrackBar1 Rosso, TrackBar2 Verde, TrackBar3 Blu and
    ''' TrackBar4 Alfa, matching Label1 to Label4. Each runs from 0 (Minimum left at its default) to
    ''' 10 and starts at 1.
    ''' </summary>
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    ''' <summary>
    ''' Annulla sits to the right of Button2 (Applica) at the bottom of GroupBox2.
    ''' </summary>
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' Zoom mode scales the image to fit 228x150 while keeping its aspect ratio.
    ''' </summary>
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents stampe As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Its drop-down holds only ImmagineVuotaToolStripMenuItem, so the blank-image command is
    ''' reached through this submenu. ToolStripButton3 carries the same Nuovo text.
    ''' </summary>
    Friend WithEvents nuovo_file As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Selezione_g As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Tutto_s As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Rettangolo_s As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Shown as Ellisse. RettangoloToolStripMenuItem and EllisseToolStripMenuItem on ToolStrip2 are
    ''' separate objects with the same texts.
    ''' </summary>
    Friend WithEvents Cerchio_s As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Poligono_s As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Deseleziona As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Taglia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Copia As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A submenu, not a command: Immagine_i pastes as a new image and ToolStripMenuItem1 pastes
    ''' into the selection. The two entries of ToolStripButton14 carry the same texts.
    ''' </summary>
    Friend WithEvents Incolla As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Immagine_i As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ritaglia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Last in the Effetti menu, holding only FontToolStripMenuItem (Scrivi testo...).
    ''' </summary>
    Friend WithEvents Testo As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Belongs to the ToolStripButton17 Ruota split button on ToolStrip3. The Ruota menu's item
    ''' with the same text is OrizzontaleToolStripMenuItem.
    ''' </summary>
    Friend WithEvents SpecchioOrizzontaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator34 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The Effetti menu copies carry the suffix 1 for Grigio and Negativo but not for Seppia and
    ''' Freezer, and the copies in ToolStripButton26 are the reverse. Go by the drop-down list each
    ''' item is added to, not by its suffix.
    ''' </summary>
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
    ''' <summary>
    ''' Its text is Sfoca. BlurToolStripMenuItem, by contrast, is the Filtri colore submenu holding
    ''' Blu, Rosso, Giallo and Giallo caldo.
    ''' </summary>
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
    ''' <summary>
    ''' This item (in ToolStripButton18) and SToolStripMenuItem (in Effetti) both show Nitidezza.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Same text as copia_clipx in the Modifica menu, but the two are separate items.
    ''' </summary>
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Lies in Panel5, with CheckBox1 and TrackBar6 (0 to 255, starting at 200) just below it.
    ''' </summary>
    Friend WithEvents back_tra As System.Windows.Forms.CheckBox
    Friend WithEvents copia_clipx As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Its text is Ruota -90°. It comes in the Ruota menu after the 270° item and before the mirror
    ''' commands.
    ''' </summary>
    Friend WithEvents rotate90 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Starts with empty Text, as framew does. These two are the last entries of StatusStrip1.
    ''' </summary>
    Friend WithEvents ver_wind As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents framew As System.Windows.Forms.ToolStripStatusLabel
    ''' <summary>
    ''' Last entry of the Modifica menu, after forma.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem

End Class
