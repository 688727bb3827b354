' Stand-in for the iTextSharp.text.pdf.parser namespace of iTextSharp 5, which is not served here (the served
' iTextSharp.LGPLv2.Core has no parser). It holds only the members the parts call, and hands the reading of a
' page's text and images to the PdfPig package.
Imports System.IO
Imports UglyToad.PdfPig
Imports UglyToad.PdfPig.Content
Imports UglyToad.PdfPig.Core
Imports UglyToad.PdfPig.Util

Namespace Global.iTextSharp.text.pdf.parser

    Friend Module Documents
        ' The PdfPig document of a PdfReader's bytes, kept for the last reader so that page after page reuses it.
        Private lastReader As PdfReader
        Private lastDocument As UglyToad.PdfPig.PdfDocument

        Function Open(reader As PdfReader) As UglyToad.PdfPig.PdfDocument
            If reader IsNot lastReader Then
                Dim file = reader.SafeFile
                Dim bytes(file.Length - 1) As Byte
                file.ReOpen()
                file.Seek(0)
                file.ReadFully(bytes)
                file.Close()
                lastDocument = UglyToad.PdfPig.PdfDocument.Open(bytes)
                lastReader = reader
            End If
            Return lastDocument
        End Function
    End Module

    Public Class PdfTextExtractor
        ''' <summary>The text of a page (1-based) in reading order, a line break between its lines.</summary>
        Public Shared Function GetTextFromPage(reader As PdfReader, page As Integer) As String
            ' PdfPig hands the letters of a page turned by /Rotate as the page is shown: they are turned back into the
            ' unrotated page, so that its words and lines are found there as on a page that is not turned.
            Dim p = Documents.Open(reader).GetPage(page)
            Dim back = TransformationMatrix.GetRotationMatrix(p.Rotation.Value)
            Dim letters = p.Letters.Select(Function(l) New Letter(l.Value, back.Transform(l.BoundingBox), back.Transform(l.GlyphRectangleLoose), back.Transform(l.StartBaseLine), back.Transform(l.EndBaseLine),
                l.Width, l.FontSize, l.FontDetails, l.RenderingMode, l.StrokeColor, l.FillColor, l.PointSize, l.TextSequence)).ToList()
            Dim lines As New List(Of List(Of Word))
            For Each w In DefaultWordExtractor.Instance.GetWords(letters).OrderByDescending(Function(x) x.BoundingBox.Bottom)
                Dim line = lines.LastOrDefault()
                If line Is Nothing OrElse Math.Abs(line(0).BoundingBox.Bottom - w.BoundingBox.Bottom) > w.BoundingBox.Height / 2 Then
                    line = New List(Of Word)
                    lines.Add(line)
                End If
                line.Add(w)
            Next
            Return String.Join(vbLf, lines.Select(Function(l) String.Join(" ", l.OrderBy(Function(x) x.BoundingBox.Left).Select(Function(x) x.Text))))
        End Function
    End Class

    Public Class PdfImageExtractor
        ''' <summary>The images of a page (1-based), in the order the page draws them.</summary>
        Public Shared Function GetImagesFromPage(reader As PdfReader, page As Integer) As List(Of ImageRenderInfo)
            Return Documents.Open(reader).GetPage(page).GetImages().Select(Function(i) New ImageRenderInfo(i)).ToList()
        End Function
    End Class

    Public Class ImageRenderInfo
        Private ReadOnly source As IPdfImage

        Friend Sub New(source As IPdfImage)
            Me.source = source
        End Sub

        Public Function GetImage() As PdfImageObject
            Return New PdfImageObject(source)
        End Function
    End Class

    Public Class PdfImageObject
        Private ReadOnly source As IPdfImage

        Friend Sub New(source As IPdfImage)
            Me.source = source
        End Sub

        ''' <summary>The image decoded: PdfPig turns Flate and raw samples into PNG; a JPEG stream is read as it is.</summary>
        Public Function GetDrawingImage() As System.Drawing.Image
            Dim bytes As Byte() = Nothing
            If Not source.TryGetPng(bytes) Then bytes = source.RawMemory.ToArray()
            Return System.Drawing.Image.FromStream(New MemoryStream(bytes))
        End Function
    End Class

    Public Class PdfContentReaderTool
    End Class

End Namespace
