Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports UglyToad.PdfPig
Imports Xunit

''' <summary>
''' Drives the invoice form as a user would. The constructor sets Italian culture, shows Form1 and
''' fills its sixteen text boxes. Each test then clicks a button through Clic, which answers the
''' save dialog with a path in a fresh temp folder, and reads back what was written. The expected
''' figures trace from the inputs: the fund is 4 % of 1000, giving 40,00; VAT is 22 % of 1040,
''' giving 228,80; withholding is 20 % of 1000, giving 200,00; and 1040 + 228,80 − 200 + 50 gives
''' 1.118,80.
''' </summary>
Public Class FatturaTests
    Implements IDisposable

    Private ReadOnly Finestra As Form1
    Private ReadOnly Cartella As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ' An empty folder for the saved files, and Form1 as a user fills it: taxable 1000, fund 4 %, VAT 22 %,
    ' withholding 20 %, exempt 50; amounts formatted in it-IT.
    Public Sub New()
        ' Set before the form exists, so its parsing and formatting use comma decimals and dot
        ' thousands, as in 1.118,80.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("it-IT")
        Finestra = DefaultForm(Of Form1)()
        Finestra.Show()
        Dim valori = {"12/2024", "15/03/2024", "Rossi Consulenze srl", "01234567890", "RSSMRA80A01H501U", "Via Roma 1, Milano",
                      "Bianchi spa", "09876543210", "BNCGPP70B02F205X", "Corso Italia 5, Torino", "Consulenza", "1000", "4", "22", "20", "50"}
        For i = 0 To 15
            Finestra.Controls("TextBox" & (i + 1)).Text = valori(i)
        Next
    End Sub

    Private Function Clic(bottone As String, file As String) As Dialogs
        Dim d As New Dialogs(file)
        Using d
            CType(Finestra.Controls(bottone), Button).PerformClick()
        End Using
        ' Returned after disposal so a test can still read the messages gathered during the click.
        Return d
    End Function

    <Fact>
    Public Sub PdfMostraDitteEImporti()
        Dim nome = Path.Combine(Cartella, "fattura.pdf")
        Clic("Button1", nome)
        Using pdf = PdfDocument.Open(nome)
            Dim testo = pdf.GetPage(1).Text
            For Each atteso In {"Rossi Consulenze srl", "Bianchi spa", "40,00", "228,80", "200,00", "1.118,80"}
                Assert.Contains(atteso, testo)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub TestoMostraNettoDaVersare()
        Dim nome = Path.Combine(Cartella, "fattura.txt")
        Clic("Button2", nome)
        ' \D* lets any non-digit text, such as a currency sign or spaces, sit between the label
        ' and the amount.
        Assert.Matches("NETTO DA VERSARE: \D*1\.118,80", File.ReadAllText(nome))
    End Sub

    <Fact>
    Public Sub ImponibileNonNumericoNonScriveNulla()
        Dim nome = Path.Combine(Cartella, "errata.pdf")
        Finestra.Controls("TextBox12").Text = "mille"
        Dim d = Clic("Button1", nome)
        ' Exactly one message is shown, and it quotes the rejected text.
        Assert.Contains("mille", Assert.Single(d.Messages))
        Assert.False(File.Exists(nome))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Finestra.Close()
        Directory.Delete(Cartella, True)
    End Sub
End Class
