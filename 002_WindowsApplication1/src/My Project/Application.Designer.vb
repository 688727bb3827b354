Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.Form1
        End Sub

        ' As an installer would: the language files shipped beside the program go into datamiox where missing.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim datamiox As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
            For Each trl As String In IO.Directory.GetFiles(My.Application.Info.DirectoryPath, "*.trl")
                If Not IO.File.Exists(IO.Path.Combine(datamiox, IO.Path.GetFileName(trl))) Then IO.File.Copy(trl, IO.Path.Combine(datamiox, IO.Path.GetFileName(trl)))
            Next
        End Sub
    End Class
End Namespace
