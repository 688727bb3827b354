' Placeholder until issue 14: the windows that Form1 opens and that no file holds, and the PDF image
' extraction of cattura_pdf. Issue 14 deletes this file and writes the real ones.
Public Class AboutBox1
    Inherits System.Windows.Forms.Form
End Class

Public Class webcam
    Inherits System.Windows.Forms.Form
End Class

Public Class EditorAlbumHTML
    Inherits System.Windows.Forms.Form
End Class

Partial Class cattura_pdf
    Private Sub EstraiImmagine(ByVal pdfPath As String)
    End Sub
End Class
