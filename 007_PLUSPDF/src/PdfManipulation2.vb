''' <summary>
''' Writes the text just put into testo_nuovo as a PDF.
''' </summary>
Public Class PdfManipulation2
    ''' <summary>
    ''' Writes a PDF at path whose pages have pageSize and hold testo_nuovo, on as many pages as it needs.
    ''' </summary>
    Public Shared Sub xCreateBlankPdf(ByVal pageSize As iTextSharp.text.Rectangle, ByVal path As String)
        Dim doc As New iTextSharp.text.Document(pageSize)
        ' The served iTextSharp leaves the stream open when the document closes: it is closed here.
        Using fs As New IO.FileStream(path, IO.FileMode.Create)
            iTextSharp.text.pdf.PdfWriter.GetInstance(doc, fs)
            doc.Open()
            doc.Add(New iTextSharp.text.Paragraph(testo_nuovo))
            doc.Close()
        End Using
    End Sub
End Class
