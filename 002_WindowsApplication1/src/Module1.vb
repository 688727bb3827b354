' Holds the program's shared settings and loads the interface language at startup. leggi derives
' dir_torsalor from datamiox, reads eli, lingua and c_lingua from iniziatx.ini (or writes defaults
' through scriveini), lets sxconf.cff in dir_torsalor override the language, then calls
' check_elimina. check_elimina ticks one language menu item and sets lingua from the code, then
' carica_menu loads that language's _text.trl lines into lig and copies them into Form1's menu
' captions. All file access uses file number 1, so each routine closes it before the next one
' opens it.
Imports System.Math
Imports System.Windows.Forms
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
    ''' Unticks all five language items first so at most one stays checked. Codes map 1 English, 2
    ''' Italiano, 3 Roman, 4 Francaise, 6 Spain; any other code, such as 0 or 5, leaves every item
    ''' unticked and lingua unchanged, yet is still stored in c_lingua, and carica_menu still runs
    ''' with the old lingua.
    ''' </summary>
    Public Sub check_elimina(ByVal co As Integer)
        Try
            Form1.EnglishToolStripMenuItem.Checked = False
            Form1.ItalianoToolStripMenuItem.Checked = False
            Form1.FrancaiseToolStripMenuItem.Checked = False
            Form1.RomanToolStripMenuItem.Checked = False
            Form1.SpainToolStripMenuItem.Checked = False
            c_lingua = co
            Select Case co
                Case 1
                    Form1.EnglishToolStripMenuItem.Checked = True
                    lingua = "English"
                Case 2
                    Form1.ItalianoToolStripMenuItem.Checked = True
                    lingua = "Italiano"
                Case 4
                    Form1.FrancaiseToolStripMenuItem.Checked = True
                    lingua = "Francaise"
                Case 3
                    Form1.RomanToolStripMenuItem.Checked = True
                    lingua = "Roman"
                Case 6
                    Form1.SpainToolStripMenuItem.Checked = True
                    lingua = "Spain"
            End Select
            carica_menu()
        Catch ex As Exception
            MessageBox.Show("Errore: " & ex.Message)
        End Try
    End Sub
    Public Sub recupera_lingua()
        Try
            ' sxconf.cff has five skipped lines, then the language name on the sixth and its
            ' numeric code on the seventh. Finding the file also hides the language menu, so the
            ' language cannot be changed from the menu.
            If Dir(dir_torsalor & "sxconf.cff", FileAttribute.Normal) <> "" Then
                FileOpen(1, dir_torsalor & "sxconf.cff", OpenMode.Input)
                LineInput(1) : LineInput(1) : LineInput(1) : LineInput(1) : LineInput(1)
                lingua = LineInput(1) : c_lingua = Val(LineInput(1))
                FileClose(1)
                Form1.LinguaToolStripMenuItem.Visible = False
            End If
        Catch ex As Exception
            ' Closes file number 1 if reading failed part way, so later routines can reuse that
            ' number; the error itself is not reported.
            FileClose(1)
        End Try
    End Sub
    Public Function leggi() As Boolean
        Try
            Dim pos As Integer
            pos = InStr(datamiox, "Software TorsaLor", CompareMethod.Text)
            ' The folder before "Software TorsaLor" (matched case-insensitively) plus "torsalor24\".
            ' For example, "C:\Data\Software TorsaLor\App\" gives "C:\Data\torsalor24\". If there is
            ' no match, dir_torsalor keeps its current value.
            If pos <> 0 Then dir_torsalor = Left(datamiox, pos - 1) : dir_torsalor = dir_torsalor + "torsalor24\"
            ' iniziatx.ini holds eli, the language name and its code, one per line, in the order
            ' scriveini writes them.
            If Dir(datamiox + "iniziatx.ini", FileAttribute.Normal) <> "" Then
                FileOpen(1, datamiox + "iniziatx.ini", OpenMode.Input)
                eli = Val(LineInput(1))
                lingua = LineInput(1)
                c_lingua = Val(LineInput(1))
                FileClose(1)
            Else
                ' With no ini file, the defaults are Italian (code 2) and eli -1, and they are
                ' written out so the next start finds the file.
                lingua = "Italiano"
                c_lingua = 2
                eli = -1
                scriveini()
            End If
            If dir_torsalor <> "" Then recupera_lingua()
            ' Runs after recupera_lingua so a code taken from sxconf.cff decides the checked item,
            ' the final lingua and which .trl file is loaded.
            check_elimina(c_lingua)

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Function
    Public Sub carica_menu()
        Try
            Dim filesave As String
            filesave = datamiox + lingua + "_text.trl"
            Dim linea As String
            Dim cc As Integer
            If Dir(filesave, FileAttribute.Normal) <> "" Then
                ' Erasing and then growing the array by one element per line makes lig hold
                ' exactly the file's lines, with lig(0) as the first. An empty file leaves lig as
                ' Nothing, so the lig(0) read below fails and the error message is shown.
                Erase lig
                FileOpen(1, filesave, OpenMode.Input)
                Do While EOF(1) = False
                    linea = LineInput(1)
                    ReDim Preserve lig(cc)
                    lig(cc) = linea
                    cc = cc + 1
                Loop
                FileClose(1)
            Else
                MessageBox.Show("Error File .TRL .....!")
            End If

            ' The translation file needs at least 21 lines, since indices up to 19 are read here and
            ' 20 by the preview's error message. If the file was missing, the captions come from
            ' whatever lig already holds.
            Form1.PDFToolStripMenuItem.Text = lig(0) 'pdf
            Form1.ChangeToolStripMenuItem.Text = lig(14) 'new file
            Form1.ToolStripMenuItem4.Text = lig(1) 'create
            Form1.UndoToolStripMenuItem.Text = lig(15)
            Form1.RTFToolStripMenuItem.Text = lig(4) 'carica testo
            Form1.ToolStripMenuItem1.Text = lig(5) 'immagine
            Form1.RedoToolStripMenuItem.Text = lig(16)
            Form1.VisualizzaPDFToolStripMenuItem.Text = lig(7)
            Form1.ChiudiAnteprimaToolStripMenuItem.Text = lig(8)
            Form1.ExitToolStripMenuItem.Text = lig(9) 'uscita
            Form1.CutToolStripMenuItem.Text = lig(17)
            Form1.CopyToolStripMenuItem.Text = lig(18)
            Form1.LinguaToolStripMenuItem.Text = lig(12) 'lingua
            Form1.InformazioniToolStripMenuItem.Text = lig(13) 'info
            Form1.PasteToolStripMenuItem.Text = lig(19)
            Form1.SelezionaTuttoToolStripMenuItem.Text = lig(11)

            Form1.ToolStripMenuItem6.Text = lig(11)
            Form1.ToolStripMenuItem1.Text = lig(15)
            Form1.RedoToolStripMenuItem1.Text = lig(16)
            Form1.CutToolStripMenuItem1.Text = lig(17)
            Form1.CopyToolStripMenuItem1.Text = lig(18)
            Form1.PasteToolStripMenuItem1.Text = lig(19)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    Public Function scriveini() As Boolean
        Try
            FileOpen(1, datamiox + "iniziatx.ini", OpenMode.Output)
            ' Str puts a leading space before non-negative numbers, for example Str(2) gives " 2";
            ' Val in leggi ignores that space when reading the value back.
            PrintLine(1, Str(eli))
            PrintLine(1, lingua)
            PrintLine(1, Str(c_lingua))
            FileClose(1)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Function
End Module
