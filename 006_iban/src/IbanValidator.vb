Imports System.Text.RegularExpressions

Public Module IbanValidator
    ' La validazione CheckDigit è basata sull'algoritmo descritto 
    ' nello standard ISO 7064:2003 per la verifica di integrità di alfanumerici
    ' (« Mod 97-10 »).
    Public Function IsValidIban(iban As String) As Boolean
        ' 0. Controlla nè null, nè vuota
        If String.IsNullOrWhiteSpace(iban) Then Return False

        ' 1. Rimuove spazi e porta a maiuscolo
        iban = iban.Replace(" ", "").ToUpper()

        ' 3. Controllo sulla lunghezza valida dell'iban
        If iban.Length < 15 OrElse iban.Length > 34 Then Return False

        ' 4. Controllo che ogni elemento sia maiuscolo senza spazi e senza caratteri speciali
        If Not Regex.IsMatch(iban, "^[A-Z0-9]+$") Then Return False

        ' Moves country code and check digits to the end, as Mod 97-10 requires; a valid IBAN then
        ' leaves remainder 1.
        Dim newIban = iban.Substring(4) + iban.Substring(0, 4)

        ' 5. Conversione in numeri
        Dim numericIban As String = ""

        For Each c In newIban
            If (Char.IsLetter(c)) Then
                ' Only A-Z reach here: A becomes 10, Z becomes 35, so "IT" becomes "1829".
                numericIban += (Asc(c) - 65 + 10).ToString()
            Else
                numericIban += c
            End If
        Next

        ' 6. Calcolo del modulo
        Dim remainder As Integer = 0
        Dim tmp As String = ""

        For i As Integer = 0 To numericIban.Length - 1
            tmp = tmp + numericIban(i)
            ' Reducing once tmp reaches 7 digits keeps it below 10,000,000, inside Integer range;
            ' the carried remainder (at most 96) starts the next chunk.
            If tmp.Length > 6 Then
                remainder = Integer.Parse(tmp) Mod 97
                tmp = remainder.ToString()
            End If
        Next

        If tmp.Length > 0 Then
            remainder = Integer.Parse(tmp) Mod 97
        End If

        ' 7. Validazione
        Return (remainder = 1)
    End Function
End Module
