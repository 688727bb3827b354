''' <summary>
''' State shared by the suite's windows.
''' </summary>
Module Module1
    ''' <summary>
    ''' lig(n) is line n of datamiox &amp; lingua &amp; "_PLUS.trl", filled by car.
    ''' </summary>
    Public lig() As String
    Public lingua As String
    ''' <summary>
    ''' Position of lingua in Form7's list: 0 English, 1 Italiano, 2 Francaise, 3 Roman, 4 Spain.
    ''' </summary>
    Public c_lingua As Integer
    Public nform As Integer
    ''' <summary>
    ''' The work folder, with (datamio) and without (datamioy) the trailing separator.
    ''' </summary>
    Public datamio As String
    Public datamioy As String
    ''' <summary>
    ''' Folder of the language files, with the trailing separator.
    ''' </summary>
    Public datamiox As String
    Public miofile As String
    Public file_scelto As String
    Public indice As Integer
    Public testo_nuovo As String
    Public ante As String

    Public Sub car()
        Try
            Dim a1, a2 As String
            Dim X As Integer
            a1 = datamiox & lingua & "_PLUS.trl"
            If Dir(a1, vbNormal) <> "" Then
                Erase lig
                FileOpen(1, a1, OpenMode.Input)
                While Not EOF(1)
                    a2 = LineInput(1)
                    ReDim Preserve lig(X)
                    lig(X) = a2
                    X = X + 1
                End While
                FileClose(1)
            Else
                MessageBox.Show("Error File .TRL .....!", "PLUS PDF", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            FileClose(1)
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub
End Module
