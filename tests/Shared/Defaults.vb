Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' The default instance of a program's form, the one its own code reaches as Form1 (VB's My.Forms, which is
''' Friend to the program's assembly and kept per thread).
''' </summary>
Public Module Defaults
    Public Function DefaultForm(Of T As Form)() As T
        Dim myProject = GetType(T).Assembly.GetTypes().First(Function(x) x.Name = "MyProject")
        Dim forms = myProject.GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Return CType(forms.GetType().GetProperty(GetType(T).Name).GetValue(forms), T)
    End Function
End Module
