''' <summary>
''' The launcher: each button opens one window of the suite, its caption being that window's title.
''' </summary>
Public Class SplashScreen1
    Inherits Form

    Friend WithEvents Button2 As New Button
    Friend WithEvents Button3 As New Button
    Friend WithEvents Button4 As New Button
    Friend WithEvents Button6 As New Button
    Friend WithEvents Button7 As New Button
    Friend WithEvents Button8 As New Button
    Friend WithEvents Button10 As New Button
    Friend WithEvents Button9 As New Button
    Friend WithEvents Button1 As New Button

    Public Sub New()
        Dim y As Integer = 12
        ' Buttons are stacked in this array's order, not by number, so Button10 comes before
        ' Button9 and Button1, which ends the program, comes last. Each row is 30 pixels tall plus
        ' a 6-pixel gap, so the loop ends with y = 12 + 9 × 36 = 336.
        For Each b As Button In New Button() {Button2, Button3, Button4, Button6, Button7, Button8, Button10, Button9, Button1}
            b.SetBounds(12, y, 260, 30)
            Controls.Add(b)
            y += 36
        Next
        ' The last button spans y 300 to 330, so 336 + 6 gives a client height of 342, leaving a
        ' 12-pixel bottom margin that matches the top.
        ClientSize = New Size(284, y + 6)
        ' The fixed border and the disabled maximise button keep this hand-computed layout from
        ' being stretched.
        FormBorderStyle = FormBorderStyle.FixedSingle
        MaximizeBox = False
        StartPosition = FormStartPosition.CenterScreen
        Text = "PLUS PDF"
    End Sub

    Private Sub SplashScreen1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' car builds its file path from datamiox, so this must be set before car runs.
        datamiox = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\"
        ' The work folder is a fixed subfolder of the temp folder, and CreateDirectory does
        ' nothing when it already exists.
        datamioy = My.Computer.FileSystem.SpecialDirectories.Temp & "\dir_temp_plus"
        datamio = datamioy & "\"
        IO.Directory.CreateDirectory(datamio)
        ' The launcher always starts in Italian. lingua picks the Italiano_PLUS.trl file and
        ' c_lingua 1 is its position in Form7's list, so the two must change together.
        lingua = "Italiano"
        c_lingua = 1
        car()
        ' carica_splash runs only after car has filled lig.
        PLUS_PDF.menu.carica_splash()
    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising closing events in any open window.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        End
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Each window opens modally through its default instance, so the launcher is blocked until
        ' that window closes.
        Form1.ShowDialog()
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form2.ShowDialog()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Form3.ShowDialog()
    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Form4.ShowDialog()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Form5.ShowDialog()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Form6.ShowDialog()
    End Sub
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' Button9 opens Form7 and Button10 opens Form8, so button numbers do not follow form
        ' numbers.
        Form7.ShowDialog()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Form8.ShowDialog()
    End Sub
End Class
