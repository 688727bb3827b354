Imports System.Reflection
Imports System.Runtime.InteropServices

''' <summary>
''' Reusable pieces of 008's tests: start Form1 as the program does, reach its controls (Friend to the program),
''' click on the picture and drop files on it as a user does, make small test images, and run the program or a
''' test as another process for the jobs that end the process (End).
''' </summary>
Public Module Aiuti008
    Private Const Tutti As BindingFlags = BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.Public Or BindingFlags.NonPublic

    ''' <summary>The folder of the test's files (under the test's HOME).</summary>
    Public ReadOnly Property Cartella As String
        Get
            Return Directory.CreateDirectory(Path.Combine(Environment.GetEnvironmentVariable("HOME"), "immagini008")).FullName
        End Get
    End Property

    ''' <summary>
    ''' Form1 of this thread, shown (its Load runs). As an installer would for this process: the language files in
    ''' its data folder and, since that folder is not under "Software TorsaLor", sxconf.cff (English) in the
    ''' current folder, where recupera_lingua then looks.
    ''' </summary>
    Public Function Avvia() As Form1
        Dim dati = Application.UserAppDataPath & "/"
        For Each trl In Directory.GetFiles(Path.GetDirectoryName(GetType(Form1).Assembly.Location), "*_IMAGE.trl")
            If Not File.Exists(dati & Path.GetFileName(trl)) Then File.Copy(trl, dati & Path.GetFileName(trl))
        Next
        File.WriteAllLines("sxconf.cff", {"", "", "", "", "", "English", "1"})
        Dim f = DefaultForm(Of Form1)()
        If Not f.Visible Then
            Using New Dialogs()
                f.Show()
                Application.DoEvents()
            End Using
        End If
        Return f
    End Function

    ''' <summary>A control or field of a form, or a field of one of the program's modules (Nothing as o).</summary>
    Public Function Campo(o As Object, nome As String) As Object
        Dim t = If(o Is Nothing, GetType(Form1).Assembly.GetType("WindowsApplication1.variabili"), o.GetType())
        Dim p = t.GetProperty(nome, Tutti)
        Return If(p IsNot Nothing, p.GetValue(o), t.GetField(nome, Tutti).GetValue(o))
    End Function

    ''' <summary>Clicks a menu item, tool button or button of the form.</summary>
    Public Sub Clic(o As Object, nome As String)
        Campo(o, nome).PerformClick()
    End Sub

    ''' <summary>Line n of the language file the program read.</summary>
    Public Function Lig(n As Integer) As String
        Return Campo(Nothing, "lig")(n)
    End Function

    ''' <summary>A mouse click on PictureBox1 at (x, y).</summary>
    Public Sub ClicImmagine(f As Form1, x As Integer, y As Integer, Optional tasto As MouseButtons = MouseButtons.Left)
        GetType(Control).GetMethod("OnClick", Tutti).Invoke(Campo(f, "PictureBox1"), {New MouseEventArgs(tasto, 1, x, y, 0)})
    End Sub

    ''' <summary>Drops a file from the file manager on PictureBox1.</summary>
    Public Sub Rilascia(f As Form1, file As String)
        Dim dati As New DataObject(DataFormats.FileDrop, New String() {file})
        GetType(Control).GetMethod("OnDragDrop", Tutti).Invoke(Campo(f, "PictureBox1"), {New DragEventArgs(dati, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)})
    End Sub

    ''' <summary>A w x h image file in Cartella: top row green, then red on the left half and blue on the right.</summary>
    Public Function Immagine(nome As String, Optional w As Integer = 8, Optional h As Integer = 6) As String
        Dim percorso = Path.Combine(Cartella, nome)
        Using b As New Bitmap(w, h)
            For x = 0 To w - 1
                For y = 0 To h - 1
                    b.SetPixel(x, y, If(y = 0, Color.Lime, If(x < w \ 2, Color.Red, Color.Blue)))
                Next
            Next
            b.Save(percorso, If(nome.EndsWith(".bmp"), Imaging.ImageFormat.Bmp, Imaging.ImageFormat.Png))
        End Using
        Return percorso
    End Function

    ''' <summary>The ARGB of a pixel of an image.</summary>
    Public Function Argb(img As Image, x As Integer, y As Integer) As Integer
        Return CType(img, Bitmap).GetPixel(x, y).ToArgb()
    End Function

    ''' <summary>
    ''' Starts mono with these arguments as the user would, with this test's HOME and display, the temp folder tmp
    ''' and FIGLIO008 = modo; its output is read with StandardOutput.
    ''' </summary>
    Public Function Processo(argomenti As String, tmp As String, Optional modo As String = "") As Process
        Dim psi As New ProcessStartInfo("mono", argomenti) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        psi.EnvironmentVariables("TMPDIR") = Directory.CreateDirectory(tmp).FullName
        psi.EnvironmentVariables("FIGLIO008") = modo
        Return Process.Start(psi)
    End Function

    ''' <summary>
    ''' Runs one test of this assembly in another process with FIGLIO008 = modo, for a job that ends its process
    ''' (End: the run stops there, so a test that passes prints no result); returns the runner's output.
    ''' </summary>
    Public Function Figlio(metodo As MethodBase, modo As String, tmp As String) As String
        Dim p = Processo($"""{Environment.GetCommandLineArgs()(0)}"" ""{metodo.DeclaringType.Assembly.Location}"" -method ""{metodo.DeclaringType.FullName}.{metodo.Name}"" -noshadow -appdomains required", tmp, modo)
        ' Read while this thread pumps its messages, so that the child's requests for the clipboard that this process
        ' may hold (the program polls it) are answered.
        Dim uscita = p.StandardOutput.ReadToEndAsync()
        Do Until uscita.Wait(50)
            Application.DoEvents()
        Loop
        p.WaitForExit()
        Return uscita.Result
    End Function

    ''' <summary>
    ''' The titles of the top-level windows of this display, where another process's windows show. A window that
    ''' closes meanwhile gives an X error, which is ignored (Xlib's own handler would end the process).
    ''' </summary>
    Public Function Titoli() As List(Of String)
        Dim prima = XSetErrorHandler(Ignora)
        Dim d = XOpenDisplay(IntPtr.Zero), r, padre, figli As IntPtr, n As Integer, elenco As New List(Of String)
        XQueryTree(d, XDefaultRootWindow(d), r, padre, figli, n)
        For i = 0 To n - 1
            Dim nome As IntPtr
            If XFetchName(d, Marshal.ReadIntPtr(figli, i * IntPtr.Size), nome) <> 0 Then elenco.Add(Marshal.PtrToStringAnsi(nome))
        Next
        XCloseDisplay(d)
        XSetErrorHandler(prima)
        Return elenco
    End Function

    Private Delegate Function GestoreErrori(d As IntPtr, errore As IntPtr) As Integer
    Private ReadOnly Ignora As GestoreErrori = Function(d, errore) 0
    <DllImport("libX11")> Private Function XSetErrorHandler(gestore As GestoreErrori) As IntPtr
    End Function
    <DllImport("libX11")> Private Function XSetErrorHandler(gestore As IntPtr) As IntPtr
    End Function
    <DllImport("libX11")> Private Function XOpenDisplay(nome As IntPtr) As IntPtr
    End Function
    <DllImport("libX11")> Private Function XCloseDisplay(d As IntPtr) As Integer
    End Function
    <DllImport("libX11")> Private Function XDefaultRootWindow(d As IntPtr) As IntPtr
    End Function
    <DllImport("libX11")> Private Function XQueryTree(d As IntPtr, w As IntPtr, ByRef radice As IntPtr, ByRef padre As IntPtr, ByRef figli As IntPtr, ByRef n As Integer) As Integer
    End Function
    <DllImport("libX11")> Private Function XFetchName(d As IntPtr, w As IntPtr, ByRef nome As IntPtr) As Integer
    End Function

    ''' <summary>The RGB that the X screen shows at a point of a control, as the user sees it.</summary>
    Public Function Schermo(c As Control, x As Integer, y As Integer) As Integer
        Application.DoEvents()
        Dim p = c.PointToScreen(New Point(x, y)), d = XOpenDisplay(IntPtr.Zero)
        Dim img = XGetImage(d, XDefaultRootWindow(d), p.X, p.Y, 1, 1, New IntPtr(-1), 2)
        Dim rgb = CInt(XGetPixel(img, 0, 0).ToInt64() And &HFFFFFF)
        XCloseDisplay(d)
        Return rgb
    End Function
    <DllImport("libX11")> Private Function XGetImage(d As IntPtr, w As IntPtr, x As Integer, y As Integer, l As UInteger, h As UInteger, piani As IntPtr, formato As Integer) As IntPtr
    End Function
    <DllImport("libX11")> Private Function XGetPixel(img As IntPtr, x As Integer, y As Integer) As IntPtr
    End Function

    ''' <summary>Whether a process runs whose command line names this program (Mono runs a managed one as "mono X.exe").</summary>
    Public Function InCorso(programma As String) As Boolean
        For Each d In Directory.GetDirectories("/proc")
            Try
                If File.ReadAllText(d & "/cmdline").Contains(programma) Then Return True
            Catch
            End Try
        Next
        Return False
    End Function

    ''' <summary>Clicks the button with this caption, anywhere in a window (a dialog's OK, a radio button).</summary>
    Public Sub Premi(finestra As Control, testo As String)
        For Each c As Control In finestra.Controls
            If TypeOf c Is ButtonBase AndAlso c.Text.Replace("&", "") = testo Then CObj(c).PerformClick() Else Premi(c, testo)
        Next
    End Sub

    ''' <summary>Opens the image file with File > Open (Yes to discarding changes) and clears any selection.</summary>
    Public Function ApriFile(percorso As String) As Form1
        Dim f = Avvia()
        Using d As New Dialogs(percorso)
            d.Answers.Enqueue(DialogResult.Yes)
            Clic(f, "Apri")
        End Using
        Clic(f, "Deseleziona")
        Return f
    End Function

    ''' <summary>A w x h image file in Cartella, its left half one colour and its right half another.</summary>
    Public Function Dipinta(nome As String, sinistra As Color, destra As Color, Optional w As Integer = 8, Optional h As Integer = 6) As String
        Dim percorso = Path.Combine(Cartella, nome)
        Using b As New Bitmap(w, h)
            For x = 0 To w - 1
                For y = 0 To h - 1
                    b.SetPixel(x, y, If(x < w \ 2, sinistra, destra))
                Next
            Next
            b.Save(percorso, Imaging.ImageFormat.Png)
        End Using
        Return percorso
    End Function

    ''' <summary>Picks the selection tool (menu item voce) and clicks its two corners on the picture.</summary>
    Public Sub Seleziona(f As Form1, voce As String, x0 As Integer, y0 As Integer, x1 As Integer, y1 As Integer)
        Clic(f, voce)
        ClicImmagine(f, x0, y0)
        ClicImmagine(f, x1, y1)
    End Sub

    ''' <summary>Pumps the program's messages for ms milliseconds, as time passes for a user (its timers tick).</summary>
    Public Sub Attendi(ms As Integer)
        For i = 1 To ms \ 50
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
    End Sub

    ''' <summary>Moves a track bar to a value as the user does, so its Scroll handler runs.</summary>
    Public Sub Scorri(barra As TrackBar, valore As Integer)
        barra.Value = valore
        GetType(TrackBar).GetMethod("OnScroll", Tutti).Invoke(barra, {EventArgs.Empty})
    End Sub

    ''' <summary>Asserts a pixel's colour, each channel within 1 of the expected (GDI+ rounds colour matrices).</summary>
    Public Sub Simile(atteso As Color, img As Image, x As Integer, y As Integer)
        Dim c = CType(img, Bitmap).GetPixel(x, y)
        Assert.True({CInt(c.A) - atteso.A, CInt(c.R) - atteso.R, CInt(c.G) - atteso.G, CInt(c.B) - atteso.B}.All(Function(d) Math.Abs(d) <= 1), $"{atteso} expected at {x},{y}, found {c}")
    End Sub
End Module
