Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.Form1
        End Sub

        ' As an installer would: the language files into datax, and the suite's sxconf.cff (language
        ' Italiano, code 2) when the suite folder has none.
        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim dati As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData & "\"
            For Each trl As String In IO.Directory.GetFiles(My.Application.Info.DirectoryPath, "*_IMAGE.trl")
                If Not IO.File.Exists(dati & IO.Path.GetFileName(trl)) Then IO.File.Copy(trl, dati & IO.Path.GetFileName(trl))
            Next
            Dim suite As String = Left(dati, InStr(dati, "Software TorsaLor", CompareMethod.Text) - 1) & "torsalor24\"
            If Not IO.File.Exists(suite & "sxconf.cff") Then
                IO.Directory.CreateDirectory(suite)
                IO.File.WriteAllLines(suite & "sxconf.cff", {"", "", "", "", "", "Italiano", "2"})
            End If
            ' Windows finds the suite's programs that Form1 starts with Shell in this program's folder; Mono looks
            ' in the current folder and the PATH only.
            Environment.SetEnvironmentVariable("PATH", My.Application.Info.DirectoryPath & IO.Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        End Sub
    End Class
End Namespace
