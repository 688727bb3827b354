Namespace RichTextBoxPrintCtrl
    ''' <summary>
    ''' The editor: a RichTextBox that can print its own text page by page.
    ''' </summary>
    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ''' <summary>
        ''' Draws the text from charFrom (not past charTo) into the page's margins with the control's font, one
        ''' line under the other and wrapping the long ones, and returns the index of the first character that
        ''' did not fit (charTo when all did).
        ''' </summary>
        Public Function stampa(ByVal charFrom As Integer, ByVal charTo As Integer, ByVal e As System.Drawing.Printing.PrintPageEventArgs) As Integer
            Dim riga As Single = Me.Font.GetHeight(e.Graphics)
            Dim y As Single = e.MarginBounds.Top
            Do While charFrom < charTo AndAlso y + riga <= e.MarginBounds.Bottom
                Dim paragrafo As String = Me.Text.Substring(charFrom, charTo - charFrom).Split(ControlChars.Lf)(0)
                Dim entrati, righe As Integer
                ' Only the part of the paragraph that fits on one line is measured and drawn.
                e.Graphics.MeasureString(paragrafo, Me.Font, New SizeF(e.MarginBounds.Width, riga), StringFormat.GenericTypographic, entrati, righe)
                If paragrafo <> "" Then entrati = Math.Max(entrati, 1)
                e.Graphics.DrawString(paragrafo.Substring(0, entrati), Me.Font, Brushes.Black, e.MarginBounds.Left, y, StringFormat.GenericTypographic)
                charFrom += entrati
                ' A paragraph drawn to its end also uses up its line feed.
                If entrati = paragrafo.Length AndAlso charFrom < charTo Then charFrom += 1
                y += riga
            Loop
            Return charFrom
        End Function
    End Class
End Namespace
