' Fills in the visible text of menus, toolbar buttons, labels and buttons on several forms with
' strings returned by lig for fixed integer indexes, one Sub per form. Each Sub reads controls
' directly off the form name and assigns Text or ToolTipText, sometimes joining two lig results or
' appending a fixed literal such as " PDF". No Sub keeps state or returns a value, so they can run
' in any order and can be called again after the strings behind lig change. Every Sub catches any
' exception and shows its message in a MessageBox instead of passing it on.
Imports System.IO
Imports System.IO.Path
Imports System.Drawing.Printing

Module menu

    ''' <summary>
    ''' Sets Form2's captions. The assignments run top to bottom, so a control set twice keeps the
    ''' last value: ToolStripMenuItem1 ends up with lig(15), not lig(5), because the later
    ''' assignment overwrites the earlier one.
    ''' </summary>
    Public Sub carica_menu()
        Try
            Form2.ChangeToolStripMenuItem.Text = lig(14)
            Form2.ToolStripMenuItem1.Text = lig(5)
            Form2.RedoToolStripMenuItem.Text = lig(16)
            Form2.CutToolStripMenuItem.Text = lig(17)
            Form2.CopyToolStripMenuItem.Text = lig(18)
            Form2.PasteToolStripMenuItem.Text = lig(19)
            Form2.ToolStripMenuItem6.Text = lig(11)
            Form2.ToolStripMenuItem1.Text = lig(15)
            Form2.OPENTXT.Text = lig(49) + " File RTF -TXT"
            ' From here on, each menu item is paired with a toolbar button that uses the same
            ' index, so both show the same text. Change the index on both lines of a pair to keep
            ' them matching.
            Form2.ToolStripMenuItem4.Text = lig(1)
            Form2.ToolStripButton3.Text = lig(1)
            Form2.RTFToolStripMenuItem.Text = lig(4)
            Form2.ToolStripButton2.Text = lig(4)
            Form2.PDFToolStripMenuItem.Text = lig(0)
            Form2.ToolStripButton1.Text = lig(0)
            Form2.UndoToolStripMenuItem.Text = lig(15)
            Form2.ToolStripButton4.Text = lig(15)
            Form2.ExitToolStripMenuItem.Text = lig(9)
            Form2.ToolStripButton12.Text = lig(9)
            Form2.SelezionaTuttoToolStripMenuItem.Text = lig(11)
            Form2.ToolStripButton9.Text = lig(11)
            Form2.RedoToolStripMenuItem1.Text = lig(16)
            Form2.ToolStripButton5.Text = lig(16)
            Form2.CutToolStripMenuItem1.Text = lig(17)
            Form2.ToolStripButton6.Text = lig(17)
            Form2.CopyToolStripMenuItem1.Text = lig(18)
            Form2.ToolStripButton7.Text = lig(18)
            Form2.PasteToolStripMenuItem1.Text = lig(19)
            Form2.ToolStripButton8.Text = lig(19)

            Form2.CenterToolStripMenuItem.Text = lig(85)
            Form2.RightToolStripMenuItem.Text = lig(86)
            Form2.LeftToolStripMenuItem.Text = lig(87)

            ' Only the lig(90) part is looked up. The suffix " Default 20x600" stays the same
            ' whatever lig returns.
            Form2.MarginSXToolStripMenuItem.Text = lig(90) + " Default 20x600"
            ' These two text boxes get tooltips only, and their Text is left unchanged.
            Form2.ToolStripTextBox1.ToolTipText = lig(88)
            Form2.ToolStripTextBox2.ToolTipText = lig(89)

            Form2.ToolStripSplitButton1.Text = lig(84)
            Form2.ColorToolStripMenuItem.Text = lig(83)

            Form2.InterlineaToolStripMenuItem.Text = lig(91)
            Form2.ToolStripTextBox3.ToolTipText = lig(91)

            Form2.ToolStripMenuItem5.Text = lig(92)
            Form2.ToolStripMenuItem7.Text = lig(92)
            Form2.ToolStripButton13.Text = lig(92)
            Form2.ToolStripMenuItem8.Text = lig(4) + " PDF"
            Form2.ToolStripMenuItem9.Text = lig(6) + " " + lig(95) + " RTF"
        Catch ex As Exception
            ' If any lookup or assignment throws, the rest of the Sub is skipped, so every control
            ' after the failing line keeps its earlier text.
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Sets Form3's captions. Button8 and StampaPDFToolStripMenuItem get the identical lig(95) + "
    ''' PDF" text, while StampaToolStripMenuItem gets lig(95) alone.
    ''' </summary>
    Public Sub carica_menu1()
        Try

            Form3.Button1.Text = lig(29)
            Form3.Button2.Text = lig(30)
            Form3.Button3.Text = lig(9)
            Form3.Button6.Text = lig(32)
            Form3.Button5.Text = lig(6)
            Form3.Button4.Text = lig(31)
            Form3.Button8.Text = lig(95) + " PDF"
            Form3.StampaToolStripMenuItem.Text = lig(95)
            Form3.StampaPDFToolStripMenuItem.Text = lig(95) + " PDF"
            Form3.Button7.Text = lig(97)
            Form3.ToolStripStatusLabel1.Text = lig(101)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Sets Form1's captions. The three rotation controls share lig(79) and differ only in the
    ''' appended angle: 90°, 270° and 180°, with the 180° text going to a status label.
    ''' </summary>
    Public Sub carica_menu2()
        Try
            Form1.PDFToolStripMenuItem.Text = lig(0)
            Form1.RTFToolStripMenuItem.Text = lig(20)
            Form1.ToolStripMenuItem1.Text = lig(5)
            Form1.ToolStripMenuItem2.Text = lig(6) + " PDF"
            Form1.ExitToolStripMenuItem.Text = lig(9)

            Form1.AppuntiToolStripMenuItem.Text = lig(10)
            Form1.CopiaImmagineToolStripMenuItem.Text = lig(21)
            Form1.Label4.Text = lig(22)

            Form1.CheckBox1.Text = lig(23)
            Form1.ToolStripDropDownButton1.Text = lig(79) + "  90°"
            Form1.ToolStripDropDownButton2.Text = lig(79) + " 270°"
            Form1.ToolStripStatusLabel1.Text = lig(79) + " 180°"

            Form1.ToolStripButton1.Text = lig(0)
            Form1.ToolStripButton2.Text = lig(20)
            Form1.ToolStripButton3.Text = lig(5)
            Form1.ToolStripButton4.Text = lig(6) + " PDF"
            Form1.ToolStripButton5.Text = lig(21)
            Form1.ToolStripButton6.Text = lig(9)

            Form1.immagine_stampa.Text = lig(95) + " " + lig(26)

            Form1.stampe.Text = lig(95) + "....."

            Form1.ruota90.Text = lig(78)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets Form4's captions. Button3's text is built from two lookups, lig(51) and lig(77), joined
    ''' by a space, and the radio buttons start with the literal word "File", which does not come
    ''' from lig.
    ''' </summary>
    Public Sub CARICA_FORM4()
        Try
            Form4.ToolStripDropDownButton1.Text = lig(82)
            Form4.Button1.Text = lig(9)
            Form4.Button2.Text = lig(75)
            Form4.Button4.Text = lig(76)
            Form4.Button5.Text = lig(77)
            Form4.Button3.Text = lig(51) + " " + lig(77)
            Form4.Label1.Text = lig(40)
            Form4.CheckBox2.Text = lig(78)
            Form4.CheckBox3.Text = lig(80)
            Form4.GroupBox1.Text = lig(41)
            Form4.RadioButton1.Text = "File PDF"
            Form4.RadioButton2.Text = "File " + lig(26)
            Form4.Label1.Text = lig(40)

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Besides setting the button captions, this assigns stampa.Text itself, which for a form is
    ''' its title-bar caption, to lig(95).
    ''' </summary>
    Public Sub carica_form9()
        Try
            stampa.btnAnteprima.Text = lig(6) + " " + lig(26)
            stampa.btnStampa.Text = lig(95) + " " + lig(26)
            stampa.Text = lig(95)
            stampa.Button1.Text = lig(9)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Form8 reuses several of Form4's indexes (82, 9, 75, 77 and the lig(51) plus lig(77) pair),
    ''' so editing those strings changes both forms.
    ''' </summary>
    Public Sub CARICA_FORM8()
        Try
            Form8.ToolStripDropDownButton1.Text = lig(82)
            Form8.Button6.Text = lig(9)
            Form8.Button2.Text = lig(75)
            Form8.Button4.Text = lig(26) + " " + lig(100)
            Form8.Button5.Text = lig(77)
            Form8.Button3.Text = lig(51) + " " + lig(77)
            Form8.Label5.Text = lig(40)
            Form8.Label3.Text = lig(99)
            Form8.Label4.Text = lig(98)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the splash screen's buttons. Button10 gets the same lig(26) + " " + lig(100) caption as
    ''' Form8.Button4.
    ''' </summary>
    Public Sub carica_splash()
        Try
            SplashScreen1.Button1.Text = lig(9)
            SplashScreen1.Button2.Text = lig(42)
            SplashScreen1.Button3.Text = lig(43)
            SplashScreen1.Button4.Text = lig(44)
            SplashScreen1.Button10.Text = lig(26) + " " + lig(100)
            SplashScreen1.Button9.Text = lig(12)

            SplashScreen1.Button6.Text = lig(45)
            SplashScreen1.Button7.Text = lig(46)
            SplashScreen1.Button8.Text = lig(47)

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Each of Form5's four buttons takes a single lookup, with nothing appended.
    ''' </summary>
    Public Sub carica_form5()
        Try
            Form5.Button1.Text = lig(45)
            Form5.Button4.Text = lig(9)
            Form5.Button3.Text = lig(0)
            Form5.Button2.Text = lig(48)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Form6's buttons append " PDF" or a second lookup. Its labels and check box each take a
    ''' single lookup, and the label indexes 52 to 57 do not follow the label-number order.
    ''' </summary>
    Public Sub carica_form6()
        Try
            Form6.Button1.Text = lig(51) + " PDF"
            Form6.Button2.Text = lig(50) + " PDF"
            Form6.Button3.Text = lig(49) + " " + lig(26)
            Form6.Button4.Text = lig(9)

            Form6.Label2.Text = lig(57)
            Form6.Label4.Text = lig(56)
            Form6.Label6.Text = lig(52)
            Form6.Label7.Text = lig(53)
            Form6.Label8.Text = lig(54)
            Form6.Label9.Text = lig(55)
            Form6.CheckBox1.Text = lig(72)
            Form6.Label11.Text = lig(73)
            Form6.Label12.Text = lig(74)
        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try
    End Sub

End Module
