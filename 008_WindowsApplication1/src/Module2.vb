Imports System.Runtime.InteropServices

Module Module2


   ''' <summary>
   ''' The printer name is fixed, so the call only succeeds if a printer with exactly this name is
   ''' installed.
   ''' </summary>
   Public Sub ImpostaStampanteDiSistemaPredefinita()
        ' Nome della stampante 
        Dim nomeStampante As String = "NomeDellaTuaStampante"

        ' Chiamata all'API di Windows per impostare la stampante predefinita
        Dim result As Boolean = SetDefaultPrinter(nomeStampante)

        ' Verifica del risultato
        If result Then
            ' La stampante è stata impostata correttamente come predefinita
        Else
            ' A False result means the Windows default printer was left unchanged.
            MessageBox.Show("Errore durante l'impostazione della stampante.")
        End If
    End Sub

    ' Dichiarazione della funzione API di Windows
    <DllImport("winspool.drv", CharSet:=CharSet.Auto, SetLastError:=True)>
    Public Function SetDefaultPrinter(ByVal Name As String) As Boolean
    End Function

End Module
