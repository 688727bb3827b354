Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

''' <summary>
''' Routine di elaborazione delle immagini usate da Form1 e da tav_color: ognuna riceve l'immagine e
''' restituisce una nuova Bitmap, tranne ZallaTia_attaccax e IngAC_attaccax che lasciano il risultato in
''' bmp_o e mettono nobi a True quando falliscono.
''' </summary>
Module elabora_immagini

    ' applica a ogni pixel la matrice colore (righe: rosso, verde, blu, alfa, somma; canali da 0 a 1), limitando a 0-255
    Private Function matrice(ByVal img As Image, ByVal m()() As Single) As Bitmap
        Dim pixel() As Integer = leggi_pixel(img)
        Dim v(4) As Single, n(3) As Integer
        For i As Integer = 0 To pixel.Length - 1
            Dim c As Color = Color.FromArgb(pixel(i))
            v(0) = c.R / 255.0F : v(1) = c.G / 255.0F : v(2) = c.B / 255.0F : v(3) = c.A / 255.0F : v(4) = 1
            For k As Integer = 0 To 3
                Dim s As Single = 0
                For j As Integer = 0 To 4
                    s += v(j) * m(j)(k)
                Next
                n(k) = CInt(Math.Max(0, Math.Min(255, s * 255)))
            Next
            pixel(i) = Color.FromArgb(n(3), n(0), n(1), n(2)).ToArgb
        Next
        Return scrivi_pixel(pixel, img.Width, img.Height)
    End Function

    ' i pixel dell'immagine come valori ARGB, riga dopo riga
    Private Function leggi_pixel(ByVal img As Image) As Integer()
        Dim bmp As New Bitmap(img)
        Dim dati As BitmapData = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), ImageLockMode.ReadOnly, PixelFormat.Format32bppArgb)
        Dim pixel(bmp.Width * bmp.Height - 1) As Integer
        Marshal.Copy(dati.Scan0, pixel, 0, pixel.Length)
        bmp.UnlockBits(dati)
        Return pixel
    End Function

    ' la bitmap fatta dai pixel ARGB
    Private Function scrivi_pixel(ByVal pixel() As Integer, ByVal larghezza As Integer, ByVal altezza As Integer) As Bitmap
        Dim bmp As New Bitmap(larghezza, altezza, PixelFormat.Format32bppArgb)
        Dim dati As BitmapData = bmp.LockBits(New Rectangle(0, 0, larghezza, altezza), ImageLockMode.WriteOnly, PixelFormat.Format32bppArgb)
        Marshal.Copy(pixel, 0, dati.Scan0, pixel.Length)
        bmp.UnlockBits(dati)
        Return bmp
    End Function

    ' converte nel formato pixel scelto in Format_image (bformat(F_format)) prima del salvataggio BMP
    Function IngAC_24(ByVal img As Image) As Bitmap
        Dim bmp As New Bitmap(img.Width, img.Height, bformat(F_format))
        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawImage(img, New Rectangle(0, 0, img.Width, img.Height))
        End Using
        Return bmp
    End Function

    ' scala di grigi con i pesi della luminanza
    Function IngAC(ByVal img As Image) As Bitmap
        Return matrice(img, New Single()() {New Single() {0.299, 0.299, 0.299, 0, 0}, New Single() {0.587, 0.587, 0.587, 0, 0}, New Single() {0.114, 0.114, 0.114, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}})
    End Function

    ' negativo: ogni canale diventa 255 meno il suo valore, l'alfa resta
    Function IngAC_IMMAGINE_NEGATIVO(ByVal img As Image) As Bitmap
        Return matrice(img, New Single()() {New Single() {-1, 0, 0, 0, 0}, New Single() {0, -1, 0, 0, 0}, New Single() {0, 0, -1, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {1, 1, 1, 0, 1}})
    End Function

    ' il marchio disegnato sull'immagine in x, y; trasparenza in percento (0 = coprente)
    Function IngAC_IMMAGINE_WATERMARK(ByVal img As Image, ByVal marchio As Image, ByVal x As Integer, ByVal y As Integer, ByVal trasparenza As Integer) As Bitmap
        Dim bmp As New Bitmap(img)
        Dim attributi As New ImageAttributes
        attributi.SetColorMatrix(New ColorMatrix With {.Matrix33 = (100 - trasparenza) / 100})
        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawImage(marchio, New Rectangle(x, y, marchio.Width, marchio.Height), 0, 0, marchio.Width, marchio.Height, GraphicsUnit.Pixel, attributi)
        End Using
        Return bmp
    End Function

    ' contrasto: i canali si allontanano dal grigio medio del fattore dato (1 = nessun cambio)
    Function IngAC_IMMAGINE_CONTRASTO(ByVal img As Image, ByVal fattore As Single) As Bitmap
        Dim t As Single = (1 - fattore) / 2
        Return matrice(img, New Single()() {New Single() {fattore, 0, 0, 0, 0}, New Single() {0, fattore, 0, 0, 0}, New Single() {0, 0, fattore, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {t, t, t, 0, 1}})
    End Function

    ' luminosità: 50 lascia l'immagine com'è, ogni punto in più o in meno aggiunge o toglie un centesimo di bianco
    Function IngAC_IMMAGINE_LUMINOSITA(ByVal img As Image, ByVal valore As Single) As Bitmap
        Dim t As Single = (valore - 50) / 100
        Return matrice(img, New Single()() {New Single() {1, 0, 0, 0, 0}, New Single() {0, 1, 0, 0, 0}, New Single() {0, 0, 1, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {t, t, t, 0, 1}})
    End Function

    ' ogni canale moltiplicato per il suo valore (1, 1, 1, 1 lascia l'immagine com'è)
    Function ZallaTia_IMMAGINE_RGBA(ByVal img As Image, ByVal r As Single, ByVal g As Single, ByVal b As Single, ByVal a As Single) As Bitmap
        Return matrice(img, New Single()() {New Single() {r, 0, 0, 0, 0}, New Single() {0, g, 0, 0, 0}, New Single() {0, 0, b, 0, 0}, New Single() {0, 0, 0, a, 0}, New Single() {0, 0, 0, 0, 1}})
    End Function

    ' ridimensiona; con proporzioni l'immagine entra nel riquadro larghezza x altezza senza deformarsi
    Function ZallaTia_IMMAGINE_RIDIMENSIONA(ByVal img As Image, ByVal larghezza As Integer, ByVal altezza As Integer, ByVal proporzioni As Boolean) As Bitmap
        If proporzioni Then
            Dim scala As Double = Math.Min(larghezza / img.Width, altezza / img.Height)
            larghezza = CInt(img.Width * scala)
            altezza = CInt(img.Height * scala)
        End If
        Dim bmp As New Bitmap(larghezza, altezza)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawImage(img, 0, 0, larghezza, altezza)
        End Using
        Return bmp
    End Function

    ' opacità (0-255) dei pixel nel riquadro x0,y0 - x1,y1 (tutto zero: l'intera immagine); i pixel già trasparenti restano tali
    Function traspa1(ByVal img As Image, ByVal x0 As Integer, ByVal y0 As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal opacita As Integer) As Bitmap
        Dim pixel() As Integer = leggi_pixel(img)
        If x0 = 0 And y0 = 0 And x1 = 0 And y1 = 0 Then x1 = img.Width : y1 = img.Height
        For y As Integer = y0 To Math.Min(y1, img.Height) - 1
            For x As Integer = x0 To Math.Min(x1, img.Width) - 1
                Dim c As Color = Color.FromArgb(pixel(y * img.Width + x))
                If c.A > 0 Then pixel(y * img.Width + x) = Color.FromArgb(opacita, c).ToArgb
            Next
        Next
        Return scrivi_pixel(pixel, img.Width, img.Height)
    End Function

    ' incolla sopra sullo sfondo in x, y (trasparenza in percento); il risultato va in bmp_o, nobi = True se non riesce
    Sub ZallaTia_attaccax(ByVal sfondo As Image, ByVal sopra As Image, ByVal x As Integer, ByVal y As Integer, ByVal trasparenza As Integer)
        Try
            bmp_o = IngAC_IMMAGINE_WATERMARK(sfondo, sopra, x, y, trasparenza)
        Catch ex As Exception
            nobi = True
            MessageBox.Show(lig(78) & ex.Message)
        End Try
    End Sub

    Sub IngAC_attaccax(ByVal sfondo As Image, ByVal sopra As Image, ByVal x As Integer, ByVal y As Integer, ByVal trasparenza As Integer)
        ZallaTia_attaccax(sfondo, sopra, x, y, trasparenza)
    End Sub

    ' la parte dell'immagine che parte da x, y con le dimensioni date
    Function crop(ByVal img As Image, ByVal x As Integer, ByVal y As Integer, ByVal larghezza As Integer, ByVal altezza As Integer) As Bitmap
        Dim bmp As New Bitmap(larghezza, altezza)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.DrawImage(img, New Rectangle(0, 0, larghezza, altezza), New Rectangle(x, y, larghezza, altezza), GraphicsUnit.Pixel)
        End Using
        Return bmp
    End Function

    ' scrive il testo in x, y (angolo in alto a sinistra) col carattere e il pennello dati
    Function IngAC_IMMAGINE_SCRIVI(ByVal img As Image, ByVal testo As String, ByVal pennello As Brush, ByVal x As Single, ByVal y As Single, ByVal carattere As String, ByVal dimensione As Single, ByVal stile As FontStyle) As Bitmap
        Dim bmp As New Bitmap(img)
        Using g As Graphics = Graphics.FromImage(bmp), f As New Font(carattere, dimensione, stile)
            g.DrawString(testo, f, pennello, x, y)
        End Using
        Return bmp
    End Function

    ' seppia: i toni della vecchia fotografia
    Function SEPPIA(ByVal img As Image) As Bitmap
        Return matrice(img, New Single()() {New Single() {0.393, 0.349, 0.272, 0, 0}, New Single() {0.769, 0.686, 0.534, 0, 0}, New Single() {0.189, 0.168, 0.131, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}})
    End Function

    ' filtro colore scelto da cosa: 0 blu, 1 rosso, 2 giallo, 3 giallo caldo (lascia passare solo quei colori)
    Function filtro_colore(ByVal img As Image) As Bitmap
        Dim filtri()() As Single = {New Single() {0, 0, 1}, New Single() {1, 0, 0}, New Single() {1, 1, 0}, New Single() {1, 0.75, 0}}
        Dim f() As Single = filtri(cosa)
        Return ZallaTia_IMMAGINE_RGBA(img, f(0), f(1), f(2), 1)
    End Function

    ' effetto ghiaccio: ogni canale diventa |canale - altri due| * 3 / 2
    Function freezer(ByVal img As Image) As Bitmap
        Dim pixel() As Integer = leggi_pixel(img)
        For i As Integer = 0 To pixel.Length - 1
            Dim c As Color = Color.FromArgb(pixel(i))
            Dim r As Integer = Math.Min(255, Math.Abs(CInt(c.R) - c.G - c.B) * 3 \ 2)
            Dim g As Integer = Math.Min(255, Math.Abs(CInt(c.G) - c.B - c.R) * 3 \ 2)
            Dim b As Integer = Math.Min(255, Math.Abs(CInt(c.B) - c.R - c.G) * 3 \ 2)
            pixel(i) = Color.FromArgb(c.A, r, g, b).ToArgb
        Next
        Return scrivi_pixel(pixel, img.Width, img.Height)
    End Function

    ' sfocatura: ogni pixel è la media dei vicini entro il raggio
    Function SFOCA(ByVal img As Image, ByVal raggio As Integer) As Bitmap
        Dim pixel() As Integer = leggi_pixel(img)
        Dim nuovi(pixel.Length - 1) As Integer
        For y As Integer = 0 To img.Height - 1
            For x As Integer = 0 To img.Width - 1
                Dim a, r, g, b, n As Integer
                a = 0 : r = 0 : g = 0 : b = 0 : n = 0
                For yy As Integer = Math.Max(0, y - raggio) To Math.Min(img.Height - 1, y + raggio)
                    For xx As Integer = Math.Max(0, x - raggio) To Math.Min(img.Width - 1, x + raggio)
                        Dim c As Color = Color.FromArgb(pixel(yy * img.Width + xx))
                        a += c.A : r += c.R : g += c.G : b += c.B : n += 1
                    Next
                Next
                nuovi(y * img.Width + x) = Color.FromArgb(a \ n, r \ n, g \ n, b \ n).ToArgb
            Next
        Next
        Return scrivi_pixel(nuovi, img.Width, img.Height)
    End Function

    ' riempie col colore tutto ciò che sta fuori dall'ellisse inscritta nell'area
    Function RitagliaEsternoEllisse(ByVal img As Image, ByVal area As Rectangle, ByVal colore As Color) As Bitmap
        Dim bmp As New Bitmap(img)
        Using g As Graphics = Graphics.FromImage(bmp), ellisse As New GraphicsPath, esterno As New Region(New Rectangle(0, 0, bmp.Width, bmp.Height)), pennello As New SolidBrush(colore)
            ellisse.AddEllipse(area)
            esterno.Exclude(ellisse)
            g.FillRegion(pennello, esterno)
        End Using
        Return bmp
    End Function

    ' sostituisce il colore vecchio esatto col nuovo (alfa = opacita) nel riquadro (tutto zero: l'intera immagine)
    Function cambia_colore(ByVal img As Image, ByVal x0 As Integer, ByVal y0 As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal vecchio As Color, ByVal nuovo As Color, ByVal opacita As Integer) As Bitmap
        Return sostituisci(img, x0, y0, x1, y1, vecchio, nuovo, opacita, 0)
    End Function

    ' come cambia_colore, anche i colori simili: ogni canale entro la tolleranza numer (1-15)
    Function cambia_colore0(ByVal img As Image, ByVal x0 As Integer, ByVal y0 As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal vecchio As Color, ByVal nuovo As Color, ByVal opacita As Integer) As Bitmap
        Return sostituisci(img, x0, y0, x1, y1, vecchio, nuovo, opacita, numer)
    End Function

    Private Function sostituisci(ByVal img As Image, ByVal x0 As Integer, ByVal y0 As Integer, ByVal x1 As Integer, ByVal y1 As Integer, ByVal vecchio As Color, ByVal nuovo As Color, ByVal opacita As Integer, ByVal tolleranza As Integer) As Bitmap
        Dim pixel() As Integer = leggi_pixel(img)
        If x0 = 0 And y0 = 0 And x1 = 0 And y1 = 0 Then x1 = img.Width : y1 = img.Height
        Dim colore As Integer = Color.FromArgb(opacita, nuovo).ToArgb
        For y As Integer = y0 To Math.Min(y1, img.Height) - 1
            For x As Integer = x0 To Math.Min(x1, img.Width) - 1
                Dim c As Color = Color.FromArgb(pixel(y * img.Width + x))
                If Math.Abs(CInt(c.R) - vecchio.R) <= tolleranza And Math.Abs(CInt(c.G) - vecchio.G) <= tolleranza And Math.Abs(CInt(c.B) - vecchio.B) <= tolleranza And Math.Abs(CInt(c.A) - vecchio.A) <= tolleranza Then pixel(y * img.Width + x) = colore
            Next
            ' avanzamento nella barra di tav_color (chi chiama la rimette a 0)
            tav_color.pro.Value = 100 * (y - y0 + 1) \ (Math.Min(y1, img.Height) - y0)
        Next
        Return scrivi_pixel(pixel, img.Width, img.Height)
    End Function

    ' tinge l'immagine col colore (0-255): il bianco diventa il colore, il nero resta nero
    Function IngAC_IMMAGINE_RGBAx(ByVal img As Image, ByVal r As Single, ByVal g As Single, ByVal b As Single, ByVal a As Single) As Bitmap
        Return ZallaTia_IMMAGINE_RGBA(img, r / 255, g / 255, b / 255, a / 255)
    End Function

    ' rinforza (fino a 1) o toglie (fino a -1) ogni canale in proporzione; l'alfa è moltiplicato per l'opacità (0-1)
    Function ApplicaFiltroColore2(ByVal img As Image, ByVal r As Single, ByVal g As Single, ByVal b As Single, ByVal opacita As Single) As Bitmap
        Return ZallaTia_IMMAGINE_RGBA(img, 1 + r, 1 + g, 1 + b, opacita)
    End Function

    ' aggiunge (fino a 1 = tutto il canale) o toglie a ogni canale; l'opacità (0-1) moltiplica l'alfa, come in ApplicaFiltroColore2
    Function ApplicaFiltroColore(ByVal img As Image, ByVal r As Single, ByVal g As Single, ByVal b As Single, ByVal opacita As Single) As Bitmap
        Return matrice(img, New Single()() {New Single() {1, 0, 0, 0, 0}, New Single() {0, 1, 0, 0, 0}, New Single() {0, 0, 1, 0, 0}, New Single() {0, 0, 0, opacita, 0}, New Single() {r, g, b, 0, 1}})
    End Function
End Module
