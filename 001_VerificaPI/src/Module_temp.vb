''' <summary>
''' Caches the system temp folder in the shared dir_temp, so dirtemp must run before the XML file is
''' saved or deleted.
''' </summary>
Module Module_temp

    Public dir_temp As String

    Function dirtemp() As String
        dir_temp = System.IO.Path.GetTempPath()

        Return dir_temp
    End Function
End Module
