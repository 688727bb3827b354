' Builds an A4 invoice PDF with iTextSharp from a taxable amount and module-level state. That
' state is the rates cassax, ivan and rite, the exempt expense spesa, and the text array las,
' whose items 0 to 2 label the rates and 3 to 13 fill the number, date, sender, recipient and
' subject lines. GeneraFatturaPdf computes the amounts, writes the heading paragraphs, then builds
' a two-column summary table row by row through AggiungiRigaTabella. These globals must be set
' before the call.
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.IO
Imports System.Data.OleDb
Friend Module Module1
    Public Sub GeneraFatturaPdf(ByVal valoreImponibile As Decimal, ByVal filepath As String)

        Dim percCassa = cassax
        Dim percIva = ivan
        Dim percRitenuta = rite

        ' Calcoli
        Dim importoCassa = Math.Round(valoreImponibile * percCassa, 2)
        Dim imponibileConCassa = valoreImponibile + importoCassa
        ' VAT is charged on the amount plus the fund: 1040 at 0.22 gives 228.80.
        Dim importoIva = Math.Round(imponibileConCassa * percIva, 2)
        ' The withholding is taken on the bare taxable amount only: 1000 at 0.20 gives 200.00, so
        ' the total is 1000 + 40 + 228.80 - 200 = 1068.80.
        Dim importoRitenuta = Math.Round(valoreImponibile * percRitenuta, 2)
        Dim totaleFattura = valoreImponibile + importoCassa + importoIva - importoRitenuta

        ' Creazione del documento PDF
        Dim doc As New Document(PageSize.A4, 50, 50, 50, 50) ' Margini: sinistra, destra, alto, basso

        Try
            ' FileMode.Create overwrites any existing file at filepath.
            Dim writer As PdfWriter = PdfWriter.GetInstance(doc, New FileStream(filepath, FileMode.Create))
            doc.Open()

            ' Definizione font
            Dim fontTitolo As Font = FontFactory.GetFont("Helvetica-Bold", 22)
            Dim fontSottotitolo As Font = FontFactory.GetFont("Helvetica-Bold", 16)
            Dim fontTesto As Font = FontFactory.GetFont("Helvetica", 12)
            Dim fontBold As Font = FontFactory.GetFont("Helvetica-Bold", 12)

            ' Intestazione
            doc.Add(New Paragraph("                                 FATTURA", fontTitolo))
            doc.Add(New Paragraph(" ", fontTitolo))
            doc.Add(New Paragraph("N.Fattura:" + las(3), fontSottotitolo))
            doc.Add(New Paragraph("Data: " + las(4), fontTesto))
            doc.Add(New Paragraph(" ", fontTesto)) ' Linea vuota per spazio

            doc.Add(New Paragraph("Ditta : " + las(5), fontBold))
            doc.Add(New Paragraph("P.IVA : " + las(6), fontTesto))
            doc.Add(New Paragraph("C.F. : " + las(7), fontTesto))
            doc.Add(New Paragraph("Sede : " + las(8), fontTesto))


            doc.Add(New Paragraph(" ", fontTesto)) ' Linea vuota per spazio
            doc.Add(New Paragraph(" ", fontTesto)) ' Linea vuota per spazio


            doc.Add(New Paragraph("Spett.le.... ", fontSottotitolo))
            doc.Add(New Paragraph("Ditta : " + las(9), fontBold))
            doc.Add(New Paragraph("P.IVA : " + las(10), fontTesto))
            doc.Add(New Paragraph("C.F : " + las(11), fontTesto))

            doc.Add(New Paragraph("Sede : " + las(12), fontTesto))

            doc.Add(New Paragraph(" ", fontTesto)) ' Linea vuota per spazio
            doc.Add(New Paragraph("OGGETTO  : " + las(13), fontBold))

            doc.Add(New Paragraph(" ", fontTesto)) ' Linea vuota per spazio
            doc.Add(New Paragraph(" ", fontTesto)) ' Linea vuota per spazio

            ' Creazione della tabella per riepilogo contabile
            Dim tabella As New PdfPTable(2)
            tabella.WidthPercentage = 100  'la larghezza della fattura

            ' Relative widths give the description column 70% and the amount column 30% of the
            ' table width.
            tabella.SetWidths(New Integer() {70, 30})

            'aggiunta delle righe del riepilogo
            AggiungiRigaTabella(tabella, "Imponibile Lordo", String.Format("{0:C}", valoreImponibile), fontTesto)
            AggiungiRigaTabella(tabella, "Cassa Previdenziale " + las(1), String.Format("+ {0:C}", importoCassa), fontTesto)
            AggiungiRigaTabella(tabella, "IVA " + las(0), String.Format("+ {0:C}", importoIva), fontTesto)
            AggiungiRigaTabella(tabella, "Ritenuta d'acconto " + las(2), String.Format("- {0:C}", importoRitenuta), fontTesto)
            AggiungiRigaTabella(tabella, "Spese esenti IVA ", String.Format(" {0:C}", spesa), fontTesto)
            ' The exempt expense is kept out of totaleFattura and added only here, so 1068.80 plus
            ' a spesa of 50 shows 1118.80.
            AggiungiRigaTabella(tabella, "TOTALE DA PAGARE", String.Format("{0:C}", totaleFattura + spesa), fontBold)

            doc.Add(tabella)

            ' Aggiunta di informazioni aggiuntive
            doc.Add(New Paragraph(" ")) ' Linea vuota per spazio

            doc.Add(New Paragraph("Lì ..................                                  Quietanza", fontSottotitolo))

        Catch ex As Exception
            ' Only the message of the original exception is carried into the new one.
            Throw New Exception("Errore durante la generazione del PDF: " + ex.Message)
        Finally
            ' Runs on both success and failure, so the document is closed even when writing stops
            ' halfway.
            doc.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Each call adds exactly two cells, which fills one row of the two-column table; any single
    ''' extra cell would shift every later row.
    ''' </summary>
    Private Sub AggiungiRigaTabella(ByVal tabella As PdfPTable, ByVal descrizione As String, ByVal valore As String, ByVal font As Font)
        ' Aggiunta di una riga alla tabella
        tabella.AddCell(New PdfPCell(New Phrase(descrizione, font)))
        Dim cellaValore As New PdfPCell(New Phrase(valore, font))
        ' Amounts are right-aligned so their digits line up in the column.
        cellaValore.HorizontalAlignment = Element.ALIGN_RIGHT
        tabella.AddCell(cellaValore)
    End Sub

End Module
