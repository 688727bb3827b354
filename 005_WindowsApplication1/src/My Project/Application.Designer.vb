Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.WindowsApplication1.Form1
        End Sub

        ' As an installer would: the language files shipped beside the program go into datamiox, where
        ' carica_menu reads them, unless they are already there.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim dati As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
            For Each trl As String In IO.Directory.GetFiles(My.Application.Info.DirectoryPath, "*.trl")
                Dim dest As String = IO.Path.Combine(dati, IO.Path.GetFileName(trl))
                If Not IO.File.Exists(dest) Then IO.File.Copy(trl, dest)
            Next
        End Sub
    End Class
End Namespace
