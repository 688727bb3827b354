Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Reflection
Imports Aspose.ThreeD
Imports Xunit

''' <summary>
''' Module1's jobs, each called as its Sub Main calls it, on a model of two objects written beside nothing else.
''' </summary>
Public Class Module1Tests
    Implements IDisposable

    Private ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ''' <summary>
    ''' A GUID in the name keeps Saved, which sits directly in the shared temp folder, apart from
    ''' other runs.
    ''' </summary>
    Private ReadOnly Model As String = Path.Combine(Folder, "modello_" & Guid.NewGuid().ToString("N") & ".obj")
    ' Where disa saves it.
    Private ReadOnly Saved As String = Path.GetTempPath() & Path.GetFileName(Model)

    Public Sub New()
        Directory.CreateDirectory(Folder)
        ' Two named objects: Cubo with a four-vertex face, and Punta with a triangle whose indices
        ' 5 to 7 count on from Cubo's vertices.
        File.WriteAllLines(Model, {"v 0 0 0", "v 1 0 0", "v 1 1 0", "v 0 1 0", "o Cubo", "f 1 2 3 4",
                                   "v 0 0 1", "v 1 0 1", "v 0.5 0.5 2", "o Punta", "f 5 6 7"})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(Folder, True)
        ' Saved lies outside Folder, so it is removed on its own; File.Delete does not throw when
        ' the file was never written.
        File.Delete(Saved)
    End Sub

    ' Module1 is Friend to the program: its routines are reached by name.
    Private Shared Sub Run(name As String, ParamArray args As Object())
        ' Invoke gets Nothing as target because module routines are Shared; GetMethod without
        ' flags finds public members only.
        Assembly.Load("WindowsApp1").GetType("WindowsApp1.Module1").GetMethod(name).Invoke(Nothing, args)
    End Sub

    <Fact>
    Public Sub PreviewIsWrittenBesideTheModel()
        Using New Dialogs()
            Run("immax", Model)
        End Using
        ' Image.FromFile keeps the file open until disposed, so the Using lets Dispose delete the
        ' folder afterwards.
        Using preview = Image.FromFile(Path.Combine(Folder, "anteprima_3d.jpg"))
            Assert.Equal(ImageFormat.Jpeg, preview.RawFormat)
            Assert.Equal(New Size(256, 256), preview.Size)
        End Using
    End Sub

    <Fact>
    Public Sub MeshesAreListedWithTheirPointCounts()
        Dim s As New Scene()
        s.Open(Model)
        Dim console0 = Console.Out, out As New StringWriter()
        Console.SetOut(out)
        Try
            Run("FindMeshes", s.RootNode)
        Finally
            ' Restored in Finally so a failing call doesn't leave later tests writing into the
            ' StringWriter.
            Console.SetOut(console0)
        End Try
        ' One pair of lines per mesh, in file order; the counts 4 and 3 are the vertices of each
        ' object's face.
        Assert.Equal({"Trovata Mesh nel nodo: Cubo", " - Numero di punti di controllo: 4",
                      "Trovata Mesh nel nodo: Punta", " - Numero di punti di controllo: 3"},
                     out.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries))
    End Sub

    <Fact>
    Public Sub ModelIsSavedIntoTheTempFolderWithItsVerticesAndFaces()
        Using New Dialogs()
            Run("disa", Model, 0)
        End Using
        ' Only vertex and face lines are compared, so any other lines the saved file holds don't
        ' affect the result.
        Dim geometry = Function(f As String) File.ReadAllLines(f).Where(Function(l) l.StartsWith("v ") OrElse l.StartsWith("f "))
        Assert.Equal(geometry(Model), geometry(Saved))
    End Sub

    <Fact>
    Public Sub MissingModelShowsErroreAndSavesNothing()
        Using d As New Dialogs()
            ' The manca subfolder doesn't exist, so the model can't be opened.
            Run("disa", Path.Combine(Folder, "manca", Path.GetFileName(Model)), 0)
            Assert.StartsWith("Errore", d.Messages.Last())
        End Using
        Assert.False(File.Exists(Saved))
    End Sub
End Class
