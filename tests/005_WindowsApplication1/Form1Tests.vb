Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO
Imports WindowsApplication1
Imports Xunit

''' <summary>
''' Form1 as a user starts it. Each test gets its own clean datamiox holding the language files the start
''' installs; it lies under a folder named for the company, as the program's own does, so leggi finds the
''' suite folder torsalor24 beside it.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly radice As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly dati As String
    Private f As Form1
    Private d As Dialogs

    Public Sub New()
        ' Pointing XDG_CONFIG_HOME into radice makes the per-user application data folder resolve
        ' inside it, so each test starts without settings and Dispose removes them.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(radice, "Software TorsaLor"))
        ' Read only after the variable is set, since the path is derived from it.
        dati = SpecialDirectories.CurrentUserApplicationData
        For Each trl In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.trl")
            ' File.Copy without overwrite would throw on an existing file; the folder is new for
            ' each test.
            File.Copy(trl, Path.Combine(dati, Path.GetFileName(trl)))
        Next
    End Sub

    ''' <summary>Shows the program's Form1, whose Load reads the settings; d answers its messages and keeps them.</summary>
    Private Sub Avvia()
        d = New Dialogs()
        f = DefaultForm(Of Form1)()
        f.Show()
    End Sub

    Private Function Voce(nome As String) As ToolStripMenuItem
        Dim menu = f.MainMenuStrip.Items.Cast(Of ToolStripMenuItem)
        ' Searches the top-level items and one level of their drop-downs; Single throws unless
        ' exactly one item carries the name with the ToolStripMenuItem suffix.
        Return menu.Concat(menu.SelectMany(Function(v) v.DropDownItems.Cast(Of ToolStripMenuItem))).Single(Function(v) v.Name = nome & "ToolStripMenuItem")
    End Function

    Private Function Casella() As CheckBox
        Return CType(f.Controls("CheckBox1"), CheckBox)
    End Function

    Private Function Spuntate() As String()
        ' Captions of the checked entries under Lingua, in menu order; the tests expect exactly
        ' one.
        Return Voce("Lingua").DropDownItems.Cast(Of ToolStripMenuItem).Where(Function(v) v.Checked).Select(Function(v) v.Text).ToArray()
    End Function

    <Fact>
    Public Sub PrimoAvvio_ScriveIniEParlaItaliano()
        Avvia()
        ' No ini existed, so the start writes these three lines and uses Italian.
        Assert.Equal({"-1", "Italiano", " 2"}, File.ReadAllLines(Path.Combine(dati, "iniziax.ini")))
        Assert.Equal("Carica File PDF", Voce("CaricaFilePDF").Text)
        Assert.Equal({"Italiano"}, Spuntate())
        Assert.True(Casella().Checked)
        Assert.True(Voce("Lingua").Visible)
        Assert.Empty(d.Messages)
    End Sub

    <Fact>
    Public Sub IniInglese_SenzaElimina()
        ' Written before Avvia, so Form1's Load reads this file instead of creating one.
        File.WriteAllLines(Path.Combine(dati, "iniziax.ini"), {" 0", "English", " 1"})
        Avvia()
        Assert.Equal("Load PDF File", Voce("CaricaFilePDF").Text)
        Assert.Equal("Delete files/ folder when the program closes", Casella().Text)
        Assert.Equal({"English"}, Spuntate())
        Assert.False(Casella().Checked)
        Assert.Empty(d.Messages)
    End Sub

    <Fact>
    Public Sub OgniLingua_CambiaDidascalieESpunta()
        Avvia()
        ' Each pair is a menu item's name and the Lingua caption it should produce; the list ends
        ' on Italiano, leaving the default in place.
        For Each c In {({"English", "Language"}), ({"Francese", "Langue"}), ({"Roman", "Limbă"}), ({"Spanish", "Idioma"}), ({"Italiano", "Lingua"})}
            Voce(c(0)).PerformClick()
            Assert.Equal(c(1), Voce("Lingua").Text)
            Assert.Equal({c(0)}, Spuntate())
        Next
        Assert.Empty(d.Messages)
    End Sub

    <Fact>
    Public Sub SuiteSxconf_ImponeLinguaENascondeMenu()
        Directory.CreateDirectory(Path.Combine(radice, "torsalor24"))
        ' Only the sixth and seventh lines are filled; the sixth spells the language Francaise,
        ' which checks the Francese entry.
        File.WriteAllLines(Path.Combine(radice, "torsalor24", "sxconf.cff"), {"", "", "", "", "", "Francaise", "4"})
        Avvia()
        Assert.Equal("Charger un fichier PDF", Voce("CaricaFilePDF").Text)
        Assert.Equal({"Francese"}, Spuntate())
        Assert.False(Voce("Lingua").Visible)
        Assert.Empty(d.Messages)
    End Sub

    <Fact>
    Public Sub LinguaSenzaTrl_Errore()
        ' Without Spain_Image.trl, choosing Spanish yields exactly one error message.
        File.Delete(Path.Combine(dati, "Spain_Image.trl"))
        Avvia()
        Voce("Spanish").PerformClick()
        Assert.Equal({"Error File .TRL .....!"}, d.Messages)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' f and d stay Nothing if Avvia never ran or failed early.
        If f IsNot Nothing Then f.Close()
        If d IsNot Nothing Then d.Dispose()
        Directory.Delete(radice, True)
    End Sub
End Class
