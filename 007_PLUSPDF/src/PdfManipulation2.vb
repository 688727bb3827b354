Public Class PdfManipulation2
    Public Shared Sub xCreateBlankPdf(ByVal pageSize As iTextSharp.text.Rectangle, ByVal path As String)
    End Sub
End Class
