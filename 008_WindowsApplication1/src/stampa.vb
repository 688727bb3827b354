Imports System.Drawing.Printing
Imports System.Drawing

Public Class stampa
    Private WithEvents documento As New PrintDocument
    Private WithEvents PrintPreviewDialog1 As New PrintPreviewDialog
    Private fil As String
    Public Sub New()

        ' La chiamata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        Me.Text = lig(5)
        variabili.ruotaz = 1
        variabili.lar = 21
        variabili.alt = 29.7

    End Sub

    Private Sub btnStampa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStampa.Click

        ' The combo text is reread on each click, so a typed name is used too.
        documento.PrinterSettings.PrinterName = lista_stampanti.Text

        documento.Print()

    End Sub

    ''' <summary>
    ''' Scaling happens only when the image exceeds the margin area; smaller images print at pixel
    ''' size. Example: margins 650x900, image 1300x900 give ratios 0.5 and 1, so it prints 650x450.
    ''' </summary>
    Private Sub documento_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles documento.PrintPage
        ' Read at print time, so the current main image prints; with no image loaded the Width
        ' access below throws.
        Dim imgToPrint As Image = Form1.PictureBox1.Image

        'Ridimensione l'immagine in base alle dimensioni della pagina

        Dim nPercentW As Double = (e.MarginBounds.Width / imgToPrint.Width)
        Dim nPercentH As Double = (e.MarginBounds.Height / imgToPrint.Height)

        Dim width As Integer = imgToPrint.Width
        Dim height As Integer = imgToPrint.Height

        Dim x As Integer = 0
        Dim y As Integer = 0

        'Verificare se è necessario ridimensionare l'immagine affinché abbia il formato corretto per la stampante
        'i controlli si riferiscono al Printing.MarginBounds e non al PageBounds

        If e.MarginBounds.Width < imgToPrint.Width Or e.MarginBounds.Height < imgToPrint.Height Then

            'Verificare quale percentuale di deformazione sia inferiore
            ' Un valore percentuale più basso indica che è necessario ridimensionare maggiormente

            If nPercentW < nPercentH Then

                'La larghezza è la dimensione che necessita di maggior ridimensionamento

                height = CInt(nPercentW * imgToPrint.Height)
                width = e.MarginBounds.Width

            Else

                'L'altezza è la dimensione che necessita di maggior ridimensionamento
                height = e.MarginBounds.Height
                width = CInt(nPercentH * imgToPrint.Width)

            End If

        End If

        'Centrare l'immagine in base alle dimensioni della pagina
        'Gli offset dei margini di e.Graphics dipendono dalla stampante e per questo motivo
        'non possono essere utilizzati per definire il centro dell'immagine. 
        'Vengono utilizzate PageBounds.Height e PageBounds.Width per centrare l'immagine sulla pagina

        y = CInt((e.PageBounds.Height - height) / 2)
        x = CInt((e.PageBounds.Width - width) / 2)

        e.Graphics.DrawImage(imgToPrint, x, y, width, height)

    End Sub

    ''' <summary>
    ''' Refills the list on each call and selects the document's printer, the system default for a
    ''' new PrintDocument.
    ''' </summary>
    Private Sub leggi_printer()

        Dim cSetting As String

        ' Cancella la lista con le stampanti
        lista_stampanti.Items.Clear()

        ' Riempi la combo con l'elenco delle stampanti
        ' che è tornato in printers 
        For Each cSetting In PrinterSettings.InstalledPrinters
            ' Aggiungi la stampante
            lista_stampanti.Items.Add(cSetting)
        Next cSetting

        ' Seleziona la stampante impostata nel documento
        lista_stampanti.Text = documento.PrinterSettings.PrinterName


    End Sub

    Private Sub stampa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        form2_stampa_menu()
        leggi_printer()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub btnAnteprima_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnteprima.Click
        Try

            ' Preview errors, including a missing image, end in a message box.
            documento.PrinterSettings.PrinterName = lista_stampanti.Text
            PrintPreviewDialog1.Document = documento
            PrintPreviewDialog1.ShowDialog()
            ' Mono's preview leaves its own print controller on the document, so that Stampa would print nothing.
            documento.PrintController = New StandardPrintController

        Catch ex As Exception

            'Gestisci le istruzioni che generano un'eccezione qui
            MessageBox.Show("Error: " & ex.Message, "....", MessageBoxButtons.OK, MessageBoxIcon.Error)


        End Try
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        documento.PrinterSettings.PrinterName = lista_stampanti.Text
        impostapagina.Document = documento

        If impostapagina.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Converts hundredths of an inch (Display) to tenths of a millimetre, so a margin of
            ' 100 becomes 254.
            impostapagina.Document.DefaultPageSettings.Margins = PrinterUnitConvert.Convert(impostapagina.Document.DefaultPageSettings.Margins, PrinterUnit.Display, PrinterUnit.TenthsOfAMillimeter)

        End If
    End Sub


    Private Sub lista_stampanti_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lista_stampanti.SelectedIndexChanged
        documento.PrinterSettings.PrinterName = lista_stampanti.Text
        ' This also changes the Windows default printer for every program, not only this document.
        SetDefaultPrinter(lista_stampanti.Text)
    End Sub

    ''' <summary>
    ''' ANSI entry point, so the printer name is passed as an ANSI string.
    ''' </summary>
    Private Declare Function SetDefaultPrinter Lib "winspool.drv" _
      Alias "SetDefaultPrinterA" (ByVal pszPrinter As String) As Long


End Class
