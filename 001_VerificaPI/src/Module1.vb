''' <summary>
''' Validates an 11-digit string by recomputing its last digit from the first ten and comparing the
''' two.
''' </summary>
Module Module1
    Public Function VerificaPartitaIVA(pIva As String) As Boolean
        pIva = pIva.Trim()

        If Not System.Text.RegularExpressions.Regex.IsMatch(pIva, "^\d{11}$") Then
            Return False
        End If
        Dim Somma As Integer = 0
        For i As Integer = 0 To 9
            Dim X As Integer = Val(pIva(i))
            ' Digits at odd indexes are doubled and reduced, so 7 gives 14 and then 5.
            If i Mod 2 <> 0 Then
                X *= 2
                X = If(X > 9, X - 9, X)
            End If
            Somma += X
        Next
        ' A sum of 43 gives 7, and the outer Mod turns a sum of 40 into 0 rather than 10.
        Dim Controllo As Integer = (10 - (Somma Mod 10)) Mod 10
        Return Controllo = Val(pIva(10))

    End Function
End Module
