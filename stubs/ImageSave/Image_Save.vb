' Stand-in for Image_Save.exe, the suite's saver that 008 (Image TorsaLor) starts with Shell to save in the
' formats it does not write itself ("other formats"). The hand-off: file_passo.txt in the temp folder's
' importa_formati holds the image to save (a temporary BMP or PNG) and the destination the user chose. Here
' System.Drawing writes the destination: an icon for .ico, else with the encoder of its extension; for a format
' it has no encoder for (WMF, EMF, TGA, PCX, WEBP) nothing is written.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO

Module Image_Save
    Sub Main()
        Dim righe = File.ReadAllLines(Path.Combine(Path.GetTempPath(), "importa_formati", "file_passo.txt"))
        Dim estensione = "*" & Path.GetExtension(righe(1)).ToUpperInvariant()
        Try
            Using img As New Bitmap(righe(0))
                If estensione = "*.ICO" Then
                    Using icona = File.Create(righe(1))
                        Icon.FromHandle(img.GetHicon()).Save(icona)
                    End Using
                Else
                    img.Save(righe(1), ImageCodecInfo.GetImageEncoders().First(Function(c) c.FilenameExtension.Split(";"c).Contains(estensione)), Nothing)
                End If
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(righe(1) & ": " & ex.Message)
        End Try
    End Sub
End Module
