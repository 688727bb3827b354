' Stand-in for Image_Import.exe, the suite's importer that 008 (Image TorsaLor) starts with Shell to open the
' formats it does not read itself. The hand-off: file_passo.txt in the temp folder's importa_formati holds the
' source path and a base name; the image is written beside it as <base name>.bmp. Here System.Drawing reads the
' source, so the formats it reads (ICO, WMF, EMF and the common ones) come through; for the others nothing is
' written, and the caller says that the import failed.
Imports System.Drawing
Imports System.IO

Module Image_Import
    Sub Main()
        Dim passaggi = Path.Combine(Path.GetTempPath(), "importa_formati")
        Dim righe = File.ReadAllLines(Path.Combine(passaggi, "file_passo.txt"))
        Try
            Using img = Image.FromFile(righe(0)), bmp As New Bitmap(img)
                bmp.Save(Path.Combine(passaggi, righe(1) & ".bmp"), Imaging.ImageFormat.Bmp)
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(righe(0) & ": " & ex.Message)
        End Try
    End Sub
End Module
