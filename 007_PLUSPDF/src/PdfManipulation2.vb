''' <summary>
''' Writes the text just put into testo_nuovo as a PDF.
''' </summary>
Public Class PdfManipulation2
    ''' <summary>
    ''' Writes a PDF at path whose pages have pageSize and hold testo_nuovo, on as many pages as it needs.
    ''' </summary>
    Public Shared Sub xCreateBlankPdf(ByVal pageSize As iTextSharp.text.Rectangle, ByVal path As String)
        Dim doc As New iTextSharp.text.Document(pageSize)
        iTextSharp.text.pdf.PdfWriter.GetInstance(doc, New IO.FileStream(path, IO.FileMode.Create))
        doc.Open()
        doc.Add(New iTextSharp.text.Paragraph(testo_nuovo))
        doc.Close()
    End Sub
End Class
