''' <summary>The about window that Informazioni shows: the program's title and version.</summary>
Public Class Info
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Dim a As New ApplicationServices.AssemblyInfo(GetType(Info).Assembly)
        Text = a.Title
        TopMost = True
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(New Label With {.Text = a.Title & vbCrLf & "Versione " & a.Version.ToString(), .Dock = DockStyle.Fill, .TextAlign = Drawing.ContentAlignment.MiddleCenter})
    End Sub
End Class
