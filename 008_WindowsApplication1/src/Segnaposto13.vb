' Placeholder until issue 13: the image routines that Form1 and tav_color call, and the BMP format dialog.
' Each hands the image back unchanged. Issue 13 deletes this file and writes the real module.
Module Segnaposto13
    Function IngAC_24(ByVal img As Image) As Bitmap
        Return New Bitmap(img)
    End Function
    Function IngAC(ByVal img As Image) As Bitmap
        Return New Bitmap(img)
    End Function
    Function IngAC_IMMAGINE_NEGATIVO(ByVal img As Image) As Bitmap
        Return New Bitmap(img)
    End Function
    Function IngAC_IMMAGINE_WATERMARK(ByVal img As Image, ByVal marchio As Image, ByVal x As Integer, ByVal y As Integer, ByVal opacita As Integer) As Bitmap
        Return New Bitmap(img)
    End Function
    Function IngAC_IMMAGINE_CONTRASTO(ByVal img As Image, ByVal valore As Single) As Bitmap
        Return New Bitmap(img)
    End Function
    Function IngAC_IMMAGINE_LUMINOSITA(ByVal img As Image, ByVal valore As Single) As Bitmap
        Return New Bitmap(img)
    End Function
    Function ZallaTia_IMMAGINE_RGBA(ByVal img As Image, ByVal r As Single, ByVal g As Single, ByVal b As Single, ByVal a As Single) As Bitmap
        Return New Bitmap(img)
    End Function
    Function ZallaTia_IMMAGINE_RIDIMENSIONA(ByVal img As Image, ByVal larghezza As Integer, ByVal altezza As Integer, ByVal proporzioni As Boolean) As Bitmap
        Return New Bitmap(img, larghezza, altezza)
    End Function
    Function traspa1(ByVal img As Image, ByVal x0 As Integer, ByVal y0 As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal opacita As Integer) As Bitmap
        Return New Bitmap(img)
    End Function
    Sub ZallaTia_attaccax(ByVal sfondo As Image, ByVal sopra As Image, ByVal x As Integer, ByVal y As Integer, ByVal opacita As Integer)
        bmp_o = New Bitmap(sfondo)
    End Sub
    Sub IngAC_attaccax(ByVal sfondo As Image, ByVal sopra As Image, ByVal x As Integer, ByVal y As Integer, ByVal opacita As Integer)
        bmp_o = New Bitmap(sfondo)
    End Sub
    Function crop(ByVal img As Image, ByVal x As Integer, ByVal y As Integer, ByVal larghezza As Integer, ByVal altezza As Integer) As Bitmap
        Return New Bitmap(img)
    End Function
    Function IngAC_IMMAGINE_SCRIVI(ByVal img As Image, ByVal testo As String, ByVal pennello As Brush, ByVal x As Single, ByVal y As Single, ByVal carattere As String, ByVal dimensione As Single, ByVal stile As FontStyle) As Bitmap
        Return New Bitmap(img)
    End Function
    Function SEPPIA(ByVal img As Image) As Bitmap
        Return New Bitmap(img)
    End Function
    Function blur(ByVal img As Image) As Bitmap
        Return New Bitmap(img)
    End Function
    Function freezer(ByVal img As Image) As Bitmap
        Return New Bitmap(img)
    End Function
    Function SFOCA(ByVal img As Image, ByVal raggio As Integer) As Bitmap
        Return New Bitmap(img)
    End Function
    Function RitagliaEsternoEllisse(ByVal img As Image, ByVal area As Rectangle, ByVal colore As Color) As Bitmap
        Return New Bitmap(img)
    End Function
    Function cambia_colore(ByVal img As Image, ByVal x0 As Integer, ByVal y0 As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal vecchio As Color, ByVal nuovo As Color, ByVal opacita As Integer) As Bitmap
        Return New Bitmap(img)
    End Function
    Function cambia_colore0(ByVal img As Image, ByVal x0 As Integer, ByVal y0 As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal vecchio As Color, ByVal nuovo As Color, ByVal opacita As Integer) As Bitmap
        Return New Bitmap(img)
    End Function
    Function IngAC_IMMAGINE_RGBAx(ByVal img As Image, ByVal r As Single, ByVal g As Single, ByVal b As Single, ByVal a As Single) As Bitmap
        Return New Bitmap(img)
    End Function
    Function ApplicaFiltroColore2(ByVal img As Image, ByVal r As Single, ByVal g As Single, ByVal b As Single, ByVal opacita As Single) As Bitmap
        Return New Bitmap(img)
    End Function
    Function ApplicaFiltroColore(ByVal img As Image, ByVal r As Single, ByVal g As Single, ByVal b As Single, ByVal opacita As Single) As Bitmap
        Return New Bitmap(img)
    End Function
End Module

Public Class Format_image
    Inherits System.Windows.Forms.Form
End Class
