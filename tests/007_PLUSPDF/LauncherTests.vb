Imports System.IO
Imports System.Windows.Forms
Imports PLUS_PDF
Imports Xunit

Public Class LauncherTests
    Inherits Avvio

    <Fact>
    Public Sub OgniPulsanteApreLaSuaFinestraConLeSueDidascalie()
        Dim s = Avvia()
        Assert.Equal("Italiano", lingua)
        Assert.Equal("Esci", s.Button1.Text)
        ' Each case pairs a launcher button with a reader of the window it opens and the caption
        ' text expected; TryCast with ?. yields Nothing for a window of the wrong type, so a wrong
        ' window fails the assert instead of throwing.
        Dim casi = New(b As Button, leggi As Func(Of Form, String), atteso As String)() {
            (s.Button2, Function(f) TryCast(f, Form1)?.ToolStripButton4.Text, "Anteprima PDF"),
            (s.Button3, Function(f) f.Text & "|" & TryCast(f, Form2)?.OPENTXT.Text, "Editor Testo PDF|Apri File RTF -TXT"),
            (s.Button4, Function(f) f.Text & "|" & TryCast(f, Form3)?.Button7.Text, "Unione PDF|Svuota Elenco"),
            (s.Button6, Function(f) TryCast(f, Form4)?.Button3.Text, "Crea Elenco"),
            (s.Button7, Function(f) TryCast(f, Form5)?.Button2.Text, "Apri Cartella"),
            (s.Button8, Function(f) TryCast(f, Form6)?.Button3.Text, "Apri Immagine"),
            (s.Button9, Function(f) f.Text, "Italiano...."),
            (s.Button10, Function(f) TryCast(f, Form8)?.Button4.Text, "Immagine in PDF")}
        For Each c In casi
            Dim letto As String = Nothing
            Using d As New Dialogs() With {.OnOther = Sub(f)
                                                          ' A window reaching the handler after one was
                                                          ' already read is closed here, and the note added to
                                                          ' letto makes the assert fail, showing the first
                                                          ' window's exit left something open.
                                                          If letto IsNot Nothing Then f.Close() : letto &= " (not closed by its exit button)" : Return
                                                          letto = c.leggi(f)
                                                          ' Form7 is closed by confirming with its Button1;
                                                          ' every other window goes through Esci.
                                                          If TypeOf f Is Form7 Then CType(f, Form7).Button1.PerformClick() Else Esci(f)
                                                      End Sub}
                c.b.PerformClick()
            End Using
            ' letto stays Nothing when no window opened, which also fails.
            Assert.Equal(c.atteso, letto)
        Next
    End Sub

    <Fact>
    Public Sub LaStampaDelleImmaginiSiApreDaForm1()
        Avvia()
        Dim f1 = DefaultForm(Of Form1)()
        f1.Show()
        Dim titolo As String = Nothing
        Using d As New Dialogs() With {.OnOther = Sub(f)
                                                      titolo = f.Text & "|" & CType(f, stampa).btnStampa.Text
                                                      Esci(f)
                                                  End Sub}
            f1.immagine_stampa.PerformClick()
        End Using
        Assert.Equal("Stampa|Stampa Immagine", titolo)
    End Sub

    <Fact>
    Public Sub Form7CambiaLinguaEConfermandoLaStessaChiudeSoltanto()
        Dim s = Avvia()
        Using d As New Dialogs() With {.OnOther = Sub(f)
                                                      ' Picking index 0 and confirming switches the
                                                      ' launcher to English, as the next asserts check
                                                      ' through two captions and c_lingua.
                                                      CType(f, Form7).lista.SelectedIndex = 0
                                                      CType(f, Form7).Button1.PerformClick()
                                                  End Sub}
            s.Button9.PerformClick()
        End Using
        Assert.Equal({"Exit", "Image to PDF"}, {s.Button1.Text, s.Button10.Text})
        Assert.Equal(0, c_lingua)
        ' lig(9) is overwritten as a marker: confirming the language already in use must leave it
        ' untouched, show no message and close Form7.
        lig(9) = "segno"
        Using d As New Dialogs() With {.OnOther = Sub(f) CType(f, Form7).Button1.PerformClick()}
            s.Button9.PerformClick()
            Assert.Empty(d.Messages)
        End Using
        Assert.Equal("segno", lig(9))
        Assert.Empty(Application.OpenForms.OfType(Of Form7))
    End Sub

    <Fact>
    Public Sub EsciChiudeIlProgrammaCheAllAvvioHaInstallatoLeLingue()
        Dim casa = Path.Combine(Cartella, "casa")
        ' The built program runs as its own mono process with HOME and XDG_CONFIG_HOME under a
        ' fresh folder, so whatever it writes at start is found there and nowhere else.
        Dim avvio As New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "PLUSPDF.exe") & """") With {.UseShellExecute = False}
        avvio.EnvironmentVariables("HOME") = casa
        avvio.EnvironmentVariables("XDG_CONFIG_HOME") = Path.Combine(casa, ".config")
        Using programma = Process.Start(avvio)
            ' Button1, the last of the launcher's buttons, sits at (12, 300) and is 260 x 30.
            Process.Start("xdotool", "search --sync --name ""^PLUS PDF$"" sleep 2 mousemove --window %1 140 315 click 1").WaitForExit(60000)
            ' xdotool may wait up to 60 s for the window; the program then has 30 s to exit with
            ' code 0.
            Assert.True(programma.WaitForExit(30000))
            Assert.Equal(0, programma.ExitCode)
        End Using
        ' Five *_PLUS.trl files in the config folder show the start copied the language files.
        Assert.Equal(5, Directory.GetFiles(Path.Combine(casa, ".config", "Enterprise", "PLUS PDF", "1.0.0.0"), "*_PLUS.trl").Length)
    End Sub
End Class
