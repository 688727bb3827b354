Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Verifica_PI
Imports Xunit

''' <summary>The VIES stand-in (stubs/Vies), started once for these tests on a free port.</summary>
Public Class StandIn
    Implements IDisposable

    ''' <summary>
    ''' The field initializer picks the port before the constructor runs, so it is already known
    ''' when Vies.exe is started with it.
    ''' </summary>
    Public ReadOnly Porta As Integer = PortaLibera()
    Private ReadOnly Processo As Process

    Public Sub New()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Vies.exe")
        ' Vies.exe takes the port as its only argument, and the quotes keep a path with spaces
        ' whole. Standard output is redirected so the next line can wait on it.
        Processo = Process.Start(New ProcessStartInfo("mono", """" & exe & """ " & Porta) With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        ' The server prints its first line only after its listener has started, so waiting for
        ' that line keeps every test's request from arriving before the port is open.
        Processo.StandardOutput.ReadLine()
    End Sub

    Public Shared Function PortaLibera() As Integer
        ' Port 0 lets the system choose a free port. Stopping the listener at once frees that port
        ' for whoever binds it next.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        PortaLibera = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' As a class fixture this object is disposed once, after the last test of the class, so
        ' the same server answers every test.
        Processo.Kill()
    End Sub
End Class

Public Class VerificaPITests
    Implements IClassFixture(Of StandIn)

    Private ReadOnly F As Form1 = DefaultForm(Of Form1)()
    ''' <summary>
    ''' GetTempPath ends with a separator, so plain concatenation gives a path inside the temp
    ''' folder.
    ''' </summary>
    Private ReadOnly FileXml As String = Path.GetTempPath() & "file.xml"

    Public Sub New(vies As StandIn)
        ' xUnit builds a new instance for each test, so this constructor points the program back
        ' at the live server even after ViesFermoMostraErroreENonValida has changed the variable.
        Environment.SetEnvironmentVariable("VIES_ENDPOINT", "http://127.0.0.1:" & vies.Porta & "/")
        F.Show()
    End Sub

    ' The form's controls are Friend to the program: reached by name, as its designer names them.
    Private Function Clic(pulsante As String, Optional partitaIva As String = "") As String
        ' The default empty string clears the box for buttons that do not read a number, such as
        ' Button3.
        F.Controls("TextBox2").Text = partitaIva
        CType(F.Controls(pulsante), Windows.Forms.Button).PerformClick()
        Return F.Controls("Label3").Text
    End Function

    <Fact>
    Public Sub CifraDiControlloGiusta()
        ' The spaces around the number expect the program to trim its input before checking it.
        Assert.Equal("Partita IVA valida", Clic("Button1", " 12345678903 "))
    End Sub

    <Fact>
    Public Sub CifraDiControlloSbagliata()
        Assert.Equal("Partita IVA non valida", Clic("Button1", "12345678904"))
    End Sub

    <Fact>
    Public Sub MenoDiUndiciCifreOUnaLettera()
        Assert.Equal("Partita IVA non valida", Clic("Button1", "1234567890"))
        Assert.Equal("Partita IVA non valida", Clic("Button1", "1234567890A"))
    End Sub

    <Fact>
    Public Sub ViesRegistrataValidaConRispostaSalvata()
        Assert.Equal("Partita IVA valida", Clic("Button2", "12345678903"))
        Assert.Contains("<ns2:name>ROSSI COSTRUZIONI S.R.L.</ns2:name>", F.Controls("TextBox3").Text)
        ' TrimEnd lets the saved file end with a line break that the text box lacks.
        Assert.Equal(F.Controls("TextBox3").Text, File.ReadAllText(FileXml).TrimEnd())
    End Sub

    <Fact>
    Public Sub ViesNonRegistrataNonValida()
        ' Right check digit, but not in the registry.
        Assert.Equal("Partita IVA non valida", Clic("Button2", "01234567897"))
    End Sub

    <Fact>
    Public Sub ViesFermoMostraErroreENonValida()
        ' A port freed just now has no listener, so the request fails. The one message the Dialogs
        ' scope records is the error shown for it.
        Environment.SetEnvironmentVariable("VIES_ENDPOINT", "http://127.0.0.1:" & StandIn.PortaLibera() & "/")
        Using d As New Dialogs()
            Assert.Equal("Partita IVA non valida", Clic("Button2", "12345678903"))
            Assert.Single(d.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub EliminaCancellaFileXml()
        File.WriteAllText(FileXml, "risposta")
        Clic("Button3")
        Assert.False(File.Exists(FileXml))
    End Sub
End Class
