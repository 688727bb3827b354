Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports PLUS_PDF

''' <summary>
''' Starts the suite in the test's own thread as the program does (its language files put where the start
''' puts them, then the launcher shown), and closes every window it left open at the end of the test.
''' </summary>
Public MustInherit Class Avvio
    Implements IDisposable

    Protected ReadOnly Cartella As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    Protected Function Avvia() As SplashScreen1
        For Each f In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory, "*.trl")
            File.Copy(f, Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, Path.GetFileName(f)), True)
        Next
        Dim s = DefaultForm(Of SplashScreen1)()
        s.Show()
        Return s
    End Function

    ''' <summary>A PDF with one page of each given size, each page holding its own line of text.</summary>
    Protected Function CreaPdf(nome As String, ParamArray pagine As Rectangle()) As String
        Dim doc As New Document(pagine(0))
        Dim nuovo = Path.Combine(Cartella, nome & ".pdf")
        PdfWriter.GetInstance(doc, New FileStream(nuovo, FileMode.Create))
        doc.Open()
        For i = 0 To pagine.Length - 1
            doc.SetPageSize(pagine(i))
            doc.NewPage()
            doc.Add(New Paragraph(nome & " pagina " & (i + 1)))
        Next
        doc.Close()
        Return nuovo
    End Function

    ''' <summary>Clicks the window's exit button, the one captioned lig(9).</summary>
    Protected Shared Sub Esci(f As Form)
        For Each p In f.GetType().GetProperties(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly)
            Dim v = p.GetValue(f)
            If (TypeOf v Is Button OrElse TypeOf v Is ToolStripItem) AndAlso v.Text = lig(9) Then
                v.PerformClick()
                Return
            End If
        Next
    End Sub

    ''' <summary>Clicks the button with the given caption in a dialog window.</summary>
    Protected Shared Function Premi(c As Control, testo As String) As Boolean
        For Each x As Control In c.Controls
            If (TypeOf x Is ButtonBase AndAlso x.Text.Replace("&", "") = testo) Then
                If TypeOf x Is RadioButton Then CType(x, RadioButton).Checked = True Else CType(x, Button).PerformClick()
                Return True
            End If
            If Premi(x, testo) Then Return True
        Next
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
    End Sub
End Class
