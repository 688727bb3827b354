Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.PLUS_PDF.SplashScreen1
        End Sub

        ' Puts the language files shipped beside the program into the settings folder where they are missing,
        ' as an installer would.
        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            Dim dest As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
            For Each f As String In IO.Directory.GetFiles(My.Application.Info.DirectoryPath, "*.trl")
                If Not IO.File.Exists(IO.Path.Combine(dest, IO.Path.GetFileName(f))) Then IO.File.Copy(f, IO.Path.Combine(dest, IO.Path.GetFileName(f)))
            Next
        End Sub
    End Class
End Namespace
