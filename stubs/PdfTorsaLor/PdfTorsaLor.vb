' Stand-in for "PDF TorsaLor.exe", the suite's PDF maker that 008 (Image TorsaLor) starts with Shell for "Export
' to PDF" and watches by its process name until it ends. The hand-off: PDF.png in the temp folder's TorsaLor24,
' which it puts into a PDF with one page the size of the image, "PDF TorsaLor.pdf" in the user's documents
' folder; then, as the program would stay open a while, it waits a moment before it ends. It runs inside the
' native "PDF TorsaLor.exe" (PdfTorsaLor.c), so that its process carries that name.
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf

Module PdfTorsaLor
    Sub Main()
        Dim img = Image.GetInstance(Path.Combine(Path.GetTempPath(), "TorsaLor24", "PDF.png"))
        Dim pdf = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "PDF TorsaLor.pdf")
        Dim documento As New Document(New Rectangle(img.Width, img.Height), 0, 0, 0, 0)
        PdfWriter.GetInstance(documento, New FileStream(pdf, FileMode.Create))
        documento.Open()
        documento.Add(img)
        documento.Close()
        Console.WriteLine(pdf)
        Threading.Thread.Sleep(2000)
    End Sub
End Module
