' Stand-in for Aspose.3D, a paid 3D library that is not served here. It holds only the members that
' 004_WindowsApp1 calls, in the namespaces it imports. Wavefront OBJ is read and written for real; Render is not
' a renderer: it writes a plain image of the requested size and format.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Globalization
Imports System.IO
Imports Aspose.ThreeD.Entities
Imports Aspose.ThreeD.Render
Imports Aspose.ThreeD.Shading
Imports Aspose.ThreeD.Utilities

Namespace Global.Aspose.ThreeD

    Public Enum FileFormat
        WavefrontOBJ
    End Enum

    Public Class Transform
        Public Property Translation As Vector3
    End Class

    Public Class Node
        Public Property Name As String
        Public ReadOnly Property Transform As New Transform
        Public ReadOnly Property Entities As New List(Of Entity)
        Public ReadOnly Property ChildNodes As New List(Of Node)
        Public ReadOnly Property Materials As New List(Of Material)

        Public Function CreateChildNode(name As String, entity As Entity) As Node
            Dim child As New Node With {.Name = name}
            child.Entities.Add(entity)
            ChildNodes.Add(child)
            Return child
        End Function
    End Class

    Public Class Scene
        Public ReadOnly Property RootNode As New Node

        ' Reads a Wavefront OBJ file: each o/g block becomes a child node of the root holding a Mesh, whose control
        ' points are the vertices its faces use and whose polygons are its f lines; usemtl names the node's material.
        ' Texture coordinates, normals, smoothing groups and the material library are not kept.
        Public Sub Open(file As String, Optional format As FileFormat = FileFormat.WavefrontOBJ)
            Dim points As New List(Of Vector3)
            Dim name As String = Path.GetFileNameWithoutExtension(file)
            Dim node As Node = Nothing, mesh As Mesh = Nothing, local As Dictionary(Of Integer, Integer) = Nothing
            Dim material As Integer = -1
            For Each line In System.IO.File.ReadAllLines(file)
                Dim t = line.Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
                If t.Length = 0 OrElse t(0).StartsWith("#") Then Continue For
                Select Case t(0)
                    Case "o", "g"
                        name = String.Join(" ", t.Skip(1))
                        mesh = Nothing
                        Continue For
                    Case "v", "f", "usemtl"
                    Case "vt", "vn", "vp", "s", "l", "p", "mtllib"
                        Continue For
                    Case Else
                        Throw New InvalidDataException(file & " is not a Wavefront OBJ file.")
                End Select
                If mesh Is Nothing AndAlso t(0) <> "v" Then
                    mesh = New Mesh()
                    node = RootNode.CreateChildNode(name, mesh)
                    local = New Dictionary(Of Integer, Integer)
                    material = -1
                End If
                Select Case t(0)
                    Case "v"
                        points.Add(New Vector3(Num(t(1)), Num(t(2)), Num(t(3))))
                    Case "f"
                        ' OBJ counts vertices over the whole file from 1 (negative: back from the last one).
                        Dim face As New List(Of Integer)
                        For Each v In t.Skip(1)
                            Dim i = Integer.Parse(v.Split("/"c)(0), CultureInfo.InvariantCulture)
                            i = If(i < 0, points.Count + i, i - 1)
                            If Not local.ContainsKey(i) Then
                                local(i) = mesh.ControlPoints.Count
                                mesh.ControlPoints.Add(points(i))
                            End If
                            face.Add(local(i))
                        Next
                        mesh.Polygons.Add(face.ToArray())
                        mesh.PolygonMaterials.Add(material)
                    Case "usemtl"
                        material = node.Materials.FindIndex(Function(m) m.Name = t(1))
                        If material < 0 Then
                            node.Materials.Add(New Material With {.Name = t(1)})
                            material = node.Materials.Count - 1
                        End If
                End Select
            Next
        End Sub

        ' Writes the meshes of the node tree as Wavefront OBJ, one o block a node.
        Public Sub Save(file As String, format As FileFormat)
            Using w As New StreamWriter(file)
                Dim first = 1
                Write(w, RootNode, first)
            End Using
        End Sub

        Private Shared Sub Write(w As StreamWriter, node As Node, ByRef first As Integer)
            For Each mesh In node.Entities.OfType(Of Mesh)()
                w.WriteLine("o " & node.Name)
                For Each p In mesh.ControlPoints
                    w.WriteLine(String.Format(CultureInfo.InvariantCulture, "v {0} {1} {2}", p.X, p.Y, p.Z))
                Next
                Dim material = -1, start = first
                For i = 0 To mesh.Polygons.Count - 1
                    If mesh.PolygonMaterials(i) >= 0 AndAlso mesh.PolygonMaterials(i) <> material Then
                        material = mesh.PolygonMaterials(i)
                        w.WriteLine("usemtl " & node.Materials(material).Name)
                    End If
                    w.WriteLine("f " & String.Join(" ", mesh.Polygons(i).Select(Function(k) k + start)))
                Next
                first += mesh.ControlPoints.Count
            Next
            For Each child In node.ChildNodes
                Write(w, child, first)
            Next
        End Sub

        Private Shared Function Num(s As String) As Double
            Return Double.Parse(s, CultureInfo.InvariantCulture)
        End Function

        ' Not a renderer: writes a plain grey image of the requested size and format, through a FileStream so that
        ' MONO_IOMAP maps a Windows path. The camera and the options are not used.
        Public Sub Render(camera As Camera, file As String, size As Size, format As ImageFormat, options As ImageRenderOptions)
            Using image As New Bitmap(size.Width, size.Height), g = Graphics.FromImage(image), out As New FileStream(file, FileMode.Create)
                g.Clear(Color.LightGray)
                image.Save(out, format)
            End Using
        End Sub
    End Class
End Namespace

Namespace Global.Aspose.ThreeD.Entities
    Public Class Entity
    End Class

    Public Class Mesh
        Inherits Entity
        Public ReadOnly Property ControlPoints As New List(Of Vector3)
        ' Each polygon's control point indices, and the index of its material in the node's Materials (-1: none).
        Friend ReadOnly Polygons As New List(Of Integer())
        Friend ReadOnly PolygonMaterials As New List(Of Integer)
    End Class

    Public Class Camera
        Inherits Entity
        Public Property LookAt As Vector3
    End Class
End Namespace

Namespace Global.Aspose.ThreeD.Shading
    Public Class Material
        Friend Name As String
        Friend ReadOnly Properties As New Dictionary(Of String, Object)

        Public Sub SetProperty(name As String, value As Object)
            Properties(name) = value
        End Sub
    End Class

    Public Class PbrMaterial
        Inherits Material
        Public Property Albedo As Vector3
        Public Property RoughnessFactor As Double
    End Class
End Namespace

Namespace Global.Aspose.ThreeD.Render
    Public Class ImageRenderOptions
        Public ReadOnly Property AssetDirectories As New List(Of String)
    End Class

    Public Class RenderState
        Public Property CullFace As Boolean
    End Class
End Namespace

Namespace Global.Aspose.ThreeD.Utilities
    Public Structure Vector3
        Public X, Y, Z As Double

        Public Sub New(x As Double, y As Double, z As Double)
            Me.X = x
            Me.Y = y
            Me.Z = z
        End Sub
    End Structure
End Namespace
