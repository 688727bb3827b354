Imports System.IO
Friend Module testo

    ''' <summary>
    ''' Rates arrive as percentages, such as 22 for 22%, and are divided by 100 here.
    ''' </summary>
    Public Sub filetxt(ByVal percorsoFile As String, ByVal imponibile As Decimal, ByVal percCassa As Decimal, ByVal percIva As Decimal, ByVal percRitenuta As Decimal)
        ' Calcolo della Cassa Previdenziale
        Dim importoCassa As Decimal = Math.Round(imponibile * (percCassa / 100), 2)
        Dim imponibilex As Decimal = imponibile + importoCassa

        ' Calcolo dell'IVA (calcolata sulla somma dell'imponibile + Cassa)
        Dim importoIva As Decimal = Math.Round(imponibilex * (percIva / 100), 2)

        ' Calcolo della Ritenuta d'acconto (calcolata sull'imponibile)
        Dim importoRitenuta As Decimal = Math.Round(imponibile * (percRitenuta / 100), 2)

        ' Calcolo del totale della fattura
        Dim totaleFattura As Decimal = imponibilex + importoIva

        ' Calcolo del netto da pagare (sottraendo la ritenuta)
        Dim importoNetto As Decimal = totaleFattura + spesa - importoRitenuta

        ' Formattazione dell'output
        Dim output As String = String.Format(
        "--- DETTAGLIO FATTURA ---" & Environment.NewLine &
        "Imponibile: {0:C}" & Environment.NewLine &
        "Cassa Previdenziale ({1}%): {2:C}" & Environment.NewLine &
        "IVA ({3}% su imponibile + cassa): {4:C}" & Environment.NewLine &
        "Totale Fattura: {5:C}" & Environment.NewLine &
        "Ritenuta d'acconto ({6}% su imponibile): {7:C}" & Environment.NewLine &
        "Spesa esente IVA): {8:C}" & Environment.NewLine &
        "-------------------------" & Environment.NewLine &
        "NETTO DA VERSARE: {9:C}",
        imponibile, percCassa, importoCassa, percIva, importoIva, totaleFattura, percRitenuta, importoRitenuta, spesa, importoNetto)


        ' Scrittura nel file di testo
        Try
            File.WriteAllText(percorsoFile, output)
        Catch ex As Exception
            ' Save errors are only shown to the user, not rethrown as the PDF routine does.
            MessageBox.Show("Errore durante il salvataggio del file: " & ex.Message)
        End Try

    End Sub

End Module
