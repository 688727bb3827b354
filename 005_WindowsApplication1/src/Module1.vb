''' <summary>
''' Keeps the chosen interface language in shared fields and applies it to Form1. leggi runs first:
''' it reads eli, the language name and the language code from iniziax.ini in the datamiox folder,
''' or saves defaults through scriveini. A sxconf.cff file in a companion folder can then replace
''' that language. check_elimina marks the matching menu item and calls carica_menu, which loads
''' translated lines into lig and sets the captions by position.
''' </summary>
Module Module1
    Public miofile As String
    Public n_pagina As Integer
    Public datamio As String
    Public radice_nome As String
    Public cartella As String
    Public cont_generale As Integer
    Public nome_completto As String
    Public total As String
    Public eli As Integer
    Public lingua As String
    Public datamiox As String
    Public dir_torsalor As String
    Public c_lingua As Integer
    Public lig() As String
    ''' <summary>
    ''' Clears all five language checks, then checks one by code: 1 English, 2 Italiano, 3 Roman, 4
    ''' Francaise, 6 Spain. Any other code leaves every item unchecked and lingua unchanged, but
    ''' c_lingua still takes that code.
    ''' </summary>
    Public Sub check_elimina(ByVal co As Integer)
        Try
            Form1.EnglishToolStripMenuItem.Checked = False
            Form1.ItalianoToolStripMenuItem.Checked = False
            Form1.FranceseToolStripMenuItem.Checked = False
            Form1.RomanToolStripMenuItem.Checked = False
            Form1.SpanishToolStripMenuItem.Checked = False
            c_lingua = co
            Select Case co
                Case 1
                    Form1.EnglishToolStripMenuItem.Checked = True
                    lingua = "English"
                Case 2
                    Form1.ItalianoToolStripMenuItem.Checked = True
                    lingua = "Italiano"
                Case 4
                    Form1.FranceseToolStripMenuItem.Checked = True
                    lingua = "Francaise"
                Case 3
                    Form1.RomanToolStripMenuItem.Checked = True
                    lingua = "Roman"
                Case 6
                    Form1.SpanishToolStripMenuItem.Checked = True
                    lingua = "Spain"
            End Select
            ' Reloads the captions for the language just chosen, so lingua must name an existing
            ' .trl file in datamiox.
            carica_menu()
        Catch ex As Exception
            MessageBox.Show("Errore: " & ex.Message)
        End Try
    End Sub
    Public Sub recupera_lingua()
        Try
            Dim cx As String
            If Dir(dir_torsalor & "sxconf.cff") <> "" Then
                FileOpen(1, dir_torsalor & "sxconf.cff", OpenMode.Input)
                cx = LineInput(1)
                cx = LineInput(1)
                cx = LineInput(1)
                cx = LineInput(1)
                cx = LineInput(1)
                lingua = LineInput(1)
                cx = LineInput(1)
                c_lingua = Val(cx)
                FileClose(1)
                Form1.LinguaToolStripMenuItem.Visible = False
            End If
        Catch ex As Exception
            Form1.LinguaToolStripMenuItem.Visible = True
        End Try
    End Sub
    Public Function leggi() As Boolean
        Try
            Dim p As Integer
            Dim x As String
            ' Everything before "Software TorsaLor" plus "torsalor24\" gives the companion folder,
            ' e.g. "C:\Data\Software TorsaLor\App\" becomes "C:\Data\torsalor24\". InStr returns 0
            ' when the text is absent, and then dir_torsalor keeps its previous value.
            p = InStr(datamiox, "Software TorsaLor", CompareMethod.Text)
            If p Then
                dir_torsalor = Microsoft.VisualBasic.Left(datamiox, p - 1)
                dir_torsalor = dir_torsalor & "torsalor24\"
            End If
            If Dir(datamiox & "iniziax.ini") <> "" Then
                FileOpen(1, datamiox & "iniziax.ini", OpenMode.Input)
                x = LineInput(1)
                eli = Val(x)
                lingua = LineInput(1)
                x = LineInput(1)
                c_lingua = Val(x)
                FileClose(1)
            Else
                ' Without iniziax.ini the defaults are Italiano, code 2 and eli -1. They are saved
                ' at once, so the next start finds the file.
                lingua = "Italiano"
                c_lingua = 2
                eli = -1
                scriveini()
            End If
            ' Runs after the local file is read, so that the companion folder's language, when
            ' present, replaces it.
            If dir_torsalor <> "" Then
                recupera_lingua()
            End If
            check_elimina(c_lingua)
            ' Any nonzero eli, including the default -1, checks the box; 0 clears it.
            Form1.CheckBox1.Checked = eli
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Function
    Public Sub carica_menu()
        Dim miofi As String
        Dim x As String
        Dim c As Integer
        Try
            miofi = datamiox & lingua & "_Image.trl"
            If Dir(miofi) <> "" Then
                ' Discards the previous language's lines, so ReDim Preserve builds a fresh array
                ' from index 0, with one element per line.
                lig = Nothing
                FileOpen(1, miofi, OpenMode.Input)
                Do Until EOF(1)

                    x = LineInput(1)
                    ReDim Preserve lig(c)
                    lig(c) = x
                    c = c + 1
                Loop
                FileClose(1)
            Else
                MessageBox.Show("Error File .TRL .....!")
            End If
            ' Captions are taken by fixed line index, so the file needs at least 17 lines. A
            ' shorter file raises an index error, which the Catch reports.
            Form1.PDFToolStripMenuItem.Text = lig(0)
            Form1.CaricaFilePDFToolStripMenuItem.Text = lig(3)
            Form1.RTFToolStripMenuItem.Text = lig(4)
            Form1.ToolStripMenuItem1.Text = lig(5)
            Form1.ExitToolStripMenuItem.Text = lig(9)
            Form1.AppuntiToolStripMenuItem.Text = lig(10)
            Form1.CopiaImmagineToolStripMenuItem.Text = lig(11)
            Form1.LinguaToolStripMenuItem.Text = lig(12)
            Form1.InformazioniToolStripMenuItem.Text = lig(13)
            Form1.Label4.Text = lig(15)
            Form1.CheckBox1.Text = lig(16)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub
    Public Function scriveini() As Boolean
        Try
            FileOpen(1, datamiox & "iniziax.ini", OpenMode.Output)
            ' Str adds a leading space before non-negative numbers, so 2 is written as " 2". Val
            ' ignores that space when leggi reads the file back.
            PrintLine(1, Str(eli))
            PrintLine(1, lingua)
            PrintLine(1, Str(c_lingua))
            FileClose(1)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Function

End Module
