/*
 * Keeps the program's language setting in shared static fields and relabels Form1's buttons and
 * language menu to match it. leggi finds the settings folder from datamiox and loads iniziaty.ini,
 * or writes defaults to it through scriveini when it is missing. It then lets sxconf.cff replace
 * the language and passes the code to check_elimina, which ticks one menu item and calls
 * carica_menu to reload the button texts. Every method uses file number 1, so only one of them may
 * have a file open at a time. datamiox must be set before leggi runs.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using WindowsApplication1.My;

namespace WindowsApplication1
{
    internal static class Module1
    {
        public static string miofile;
        public static int n_pdf;
        public static string file_scelto;
        public static int indice;
        public static string datamio;
        /// <summary>
        /// Base folder; file names are appended to it with no separator added, so it should end
        /// with a backslash.
        /// </summary>
        public static string datamiox;
        public static string datamioy;
        /// <summary>
        /// Set only when datamiox contains "Software CADvet"; otherwise it keeps its previous
        /// value.
        /// </summary>
        public static string dir_cadvet;
        /// <summary>
        /// Language code used by check_elimina: 1 English, 2 Italiano, 3 Roman, 4 Francaise, 6
        /// Spain.
        /// </summary>
        public static int c_lingua;
        /// <summary>
        /// Lines of the current translation file; carica_menu reads indexes 0 to 5 for the button
        /// labels.
        /// </summary>
        public static string[] lig;
        public static string lingua;
        /// <summary>
        /// First value in iniziaty.ini, with -1 as the default; the code here only reads and writes
        /// it.
        /// </summary>
        public static int eli;

        public static bool leggi()
        {
            int provi;
            string riga;

            try
            {
                // InStr counts from 1 and returns 0 on no match, and the Text compare ignores
                // case, so Left keeps only the text before the match. For example "C:\Software
                // CADvet\x\" gives "C:\cadvet24\".
                provi = Strings.InStr(datamiox, "Software CADvet", Microsoft.VisualBasic.CompareMethod.Text);
                if (provi != 0)
                {
                    dir_cadvet = Strings.Left(datamiox, provi - 1);
                    dir_cadvet += @"cadvet24\";
                }

                // Dir returns an empty string when the file does not exist.
                if ((Operators.CompareString(FileSystem.Dir(datamiox + "iniziaty.ini", FileAttribute.Normal), "", false)) != 0)
                {
                    FileSystem.FileOpen(1, datamiox + "iniziaty.ini", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1);
                    riga = FileSystem.LineInput(1);
                    // Val reads a leading number and returns 0 for text such as "abc"; the result
                    // is then rounded to an int.
                    eli = (int)Math.Round(Conversion.Val(riga));
                    lingua = FileSystem.LineInput(1);
                    riga = FileSystem.LineInput(1);
                    c_lingua = (int)Math.Round(Conversion.Val(riga));
                    FileSystem.FileClose(1);
                }
                else
                {
                    lingua = "Italiano";
                    c_lingua = 2;
                    eli = -1;
                    // Saves the defaults so that the next start finds the file.
                    scriveini();
                }

                // When sxconf.cff can be reached, the language stored there replaces the one just
                // read.
                if ((Operators.CompareString(dir_cadvet, "", false)) != 0)
                {
                    recupera_lingua();
                }
                check_elimina(c_lingua);
            }
            catch (Exception ex)
            {
                // Releases file 1 in case the exception happened while it was open.
                FileSystem.FileClose(1);
                MessageBox.Show("Error: " + ex.Message);
            }
            // No result is ever set, so callers always get false.
            return false;
        }

        public static void check_elimina(int co)
        {
            try
            {
                // Clears all five items first, so only the chosen one ends up checked.
                MyProject.Forms.Form1.EnglishToolStripMenuItem.Checked = false;
                MyProject.Forms.Form1.ItalianoToolStripMenuItem.Checked = false;
                MyProject.Forms.Form1.FrancaiseToolStripMenuItem.Checked = false;
                MyProject.Forms.Form1.RomanToolStripMenuItem.Checked = false;
                MyProject.Forms.Form1.SpainToolStripMenuItem.Checked = false;
                c_lingua = co;
                // For any other code no item is checked and lingua keeps its old value.
                switch (co)
                {
                    case 1:
                        {
                            MyProject.Forms.Form1.EnglishToolStripMenuItem.Checked = true;
                            lingua = "English";
                            break;
                        }

                    case 2:
                        {
                            MyProject.Forms.Form1.ItalianoToolStripMenuItem.Checked = true;
                            lingua = "Italiano";
                            break;
                        }

                    case 4:
                        {
                            MyProject.Forms.Form1.FrancaiseToolStripMenuItem.Checked = true;
                            lingua = "Francaise";
                            break;
                        }

                    case 3:
                        {
                            MyProject.Forms.Form1.RomanToolStripMenuItem.Checked = true;
                            lingua = "Roman";
                            break;
                        }

                    case 6:
                        {
                            MyProject.Forms.Form1.SpainToolStripMenuItem.Checked = true;
                            lingua = "Spain";
                            break;
                        }
                }
                // Must run after lingua is set, because the translation file name is built from
                // it.
                carica_menu();
            }
            catch (Exception ex)
            {
                MessageBox.Show("Errore: " + ex.Message);
            }
        }

        public static void recupera_lingua()
        {
            string riga;

            try
            {
                if ((Operators.CompareString(FileSystem.Dir(dir_cadvet + "sxconf.cff", FileAttribute.Normal), "", false)) !=
                    0)
                {
                    FileSystem.FileOpen(1, dir_cadvet + "sxconf.cff", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1);
                    // The first five lines are skipped; the sixth holds the language name and the
                    // seventh the code.
                    riga = FileSystem.LineInput(1);
                    riga = FileSystem.LineInput(1);
                    riga = FileSystem.LineInput(1);
                    riga = FileSystem.LineInput(1);
                    riga = FileSystem.LineInput(1);
                    lingua = FileSystem.LineInput(1);
                    riga = FileSystem.LineInput(1);
                    c_lingua = (int)Math.Round(Conversion.Val(riga));
                    FileSystem.FileClose(1);
                    // The menu item is hidden only after the file was read in full.
                    MyProject.Forms.Form1.LToolStripMenuItem.Visible = false;
                }
            }
            catch (Exception)
            {
                // Errors are not shown here; the values from iniziaty.ini stay in use.
                FileSystem.FileClose(1);
            }
        }

        public static void carica_menu()
        {
            string nome;
            int num = default;
            string riga;

            try
            {
                // For example, lingua "English" gives datamiox + "English_tool.trl".
                nome = datamiox + lingua + "_tool.trl";
                if ((Operators.CompareString(FileSystem.Dir(nome, FileAttribute.Normal), "", false)) != 0)
                {
                    // Cleared so that lines from an earlier language cannot remain.
                    lig = null;
                    FileSystem.FileOpen(1, nome, OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1);
                    while (!FileSystem.EOF(1))
                    {
                        riga = FileSystem.LineInput(1);
                        // The array grows by one slot for each line read.
                        Array.Resize(ref lig, num + 1);
                        lig[num] = riga;
                        num = num + 1;
                    }
                    FileSystem.FileClose(1);
                }
                else
                {
                    MessageBox.Show("Error File .TRL .....!");
                }

                // The file needs at least six lines. With fewer lines, or with lig still null, an
                // exception goes to the catch below, and the labels set before it are kept.
                MyProject.Forms.Form1.Button1.Text = lig[0];
                MyProject.Forms.Form1.Button2.Text = lig[1];
                MyProject.Forms.Form1.Button3.Text = lig[5];
                MyProject.Forms.Form1.Button6.Text = lig[3];
                MyProject.Forms.Form1.Button5.Text = lig[4];
                MyProject.Forms.Form1.Button4.Text = lig[2];
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: " + ex.Message);
            }
        }

        public static bool scriveini()
        {
            try
            {
                // Output mode replaces any existing content.
                FileSystem.FileOpen(1, datamiox + "iniziaty.ini", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1);
                // Str adds a leading space to numbers that are not negative, so 2 is written as "
                // 2"; Val reads that back in leggi. The three lines are written in the order leggi
                // reads them.
                FileSystem.PrintLine(1, (Conversion.Str(eli)));
                FileSystem.PrintLine(1, (lingua));
                FileSystem.PrintLine(1, (Conversion.Str(c_lingua)));
                FileSystem.FileClose(1);
            }
            catch (Exception ex)
            {
                MessageBox.Show("Error: " + ex.Message);
            }

            return false;
        }
    }
}
