''' <summary>
''' Tracks recently opened files in the 1-based array salva_f, with nf as its count. cari reads
''' recenti.txt from datax, keeps only paths that still exist and lists them in Form1's recent-files
''' menu. aggiungi_rec appends a path unless it is already stored. salva_rec writes the newest
''' entries back to the same file. Errors in all three are swallowed.
''' </summary>
Module recenti
    Public salva_f() As String
    Public nf As Long 'numero di files recenti
    Public Sub cari()
        Try
            Dim leggi As IO.StreamReader = IO.File.OpenText(datax & "recenti.txt")
            While leggi.Peek <> -1
                Dim rg = leggi.ReadLine
                With My.Computer.FileSystem
                    If .FileExists(rg) Then
                        nf = nf + 1
                        ReDim Preserve salva_f(nf)
                        salva_f(nf) = rg
                        ' Only the menu text is shortened, to three dots plus the last 57
                        ' characters, 60 in all; salva_f keeps the full path.
                        If Len(rg) > 60 Then rg = "..." + Right(rg, 57)
                        Form1.mnurecenti.DropDownItems.Add(rg)
                    End If
                End With
            End While
            leggi.Close()
        Catch ex As Exception
        End Try
    End Sub
    Public Sub salva_rec()
        Try
            Dim i As Integer
            Dim i2 As Integer
            If nf > 4 Then
                ' Keeps at most the last five entries: nf = 7 gives i2 = 3, so entries 3 to 7 are
                ' written.
                i2 = nf - 4
            Else
                i2 = 1
            End If
            FileOpen(1, datax & "recenti.txt", OpenMode.Output)
            For i = i2 To nf
                PrintLine(1, salva_f(i))
            Next
            FileClose(1)
        Catch
            FileClose(1)
        End Try
    End Sub
    Public Sub aggiungi_rec(ByVal ff As String)
        Dim i As Integer
        Dim trovato As Boolean
        Try
            If nf = 0 Then
                nf = 1
                ReDim Preserve salva_f(nf)
                salva_f(nf) = ff
                Exit Sub
            End If
            For i = 1 To nf
                If salva_f(i) = ff Then trovato = True
            Next
            If trovato = True Then
                Exit Sub
            End If
            nf = nf + 1
            ReDim Preserve salva_f(nf)
            salva_f(nf) = ff
        Catch ex As Exception

        End Try
    End Sub
End Module
