' Main first checks that a model path was given on the command line. It then renders a JPEG
' preview of the model into the model's folder with immax. Next it opens the model again and
' prints its meshes recursively through FindMeshes. Finally, disa reloads the file as OBJ, marks
' the root's child materials double-sided and, for index 0, writes a copy into the temp folder.
' Each step opens its own Scene, and tempDir is the only shared state.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Aspose.ThreeD
Imports Aspose.ThreeD.Entities
Imports Aspose.ThreeD.Render
Imports Aspose.ThreeD.Shading
Imports Aspose.ThreeD.Utilities

Module Module1
    Public tempDir as string = Path.GetTempPath()
    Public Sub immax(filx As String)


        Dim fil As FileInfo = New FileInfo(filx)
        ' The preview and its texture search folder are both placed next to the model file.
        Dim directory As String = fil.DirectoryName

        MessageBox.Show(directory)


        Dim s As Scene = New Scene()
        s.Open(filx)

        Dim camera As Camera = New Camera()

        Dim cameraNode As Node = s.RootNode.CreateChildNode("camera", camera)

        ' With the camera at (10,10,10) aimed at the origin, only geometry near the origin is
        ' framed in the preview.
        cameraNode.Transform.Translation = New Vector3(10, 10, 10)
        camera.LookAt = New Vector3(0, 0, 0)

        Dim opt As ImageRenderOptions = New ImageRenderOptions()
        opt.AssetDirectories.Add(directory & "\texture")
        Dim jpegFile As String = directory & "\anteprima_3d.jpg"

        ' Writes a 256x256 JPEG named anteprima_3d.jpg into the model's folder.
        s.Render(camera, jpegFile, New Size(256, 256), ImageFormat.Jpeg, opt)

    End Sub


    ''' <summary>
    ''' The incoming material is ignored, so every call returns a fresh white PBR material with
    ''' roughness 0.3.
    ''' </summary>
    Public Function MyCustomConverter(mat As Material) As Material
        Dim pbr As PbrMaterial = New PbrMaterial()
        pbr.Albedo = New Vector3(1, 1, 1)
        pbr.RoughnessFactor = 0.3
        pbr.SetProperty("doubleSided", True)


        Return pbr
    End Function


    ''' <summary>
    ''' Depth-first walk: a node's own meshes are printed before its children's, with one recursion
    ''' level per hierarchy level.
    ''' </summary>
    Public Sub FindMeshes(node As Node)
        ' Controlla se il nodo contiene delle entità Mesh
        For Each entity As Entity In node.Entities
            If TypeOf entity Is Mesh Then
                Dim mesh As Mesh = CType(entity, Mesh)
                ' Qui hai trovato una mesh, puoi stampare informazioni su di essa
                Console.WriteLine("Trovata Mesh nel nodo: " & node.Name)
                Console.WriteLine(" - Numero di punti di controllo: " & mesh.ControlPoints.Count)
            End If
        Next

        ' Ricorsivamente verifica i nodi figli
        For Each childNode As Node In node.ChildNodes
            FindMeshes(childNode)
        Next
    End Sub


    Public Sub disa(filx As String, inde As Integer)
        Try
            Dim fil As FileInfo = New FileInfo(filx)
            Dim directory As String = fil.DirectoryName

            Dim fileName As String = Path.GetFileName(filx)

            MessageBox.Show(directory)

            Dim s As Scene = New Scene()
            ' Reads the file as OBJ whatever its extension.
            s.Open(filx, FileFormat.WavefrontOBJ)


            ' Only direct children of the root are visited, so materials on grandchild nodes stay
            ' unchanged.
            For Each node In s.RootNode.ChildNodes
                For Each mat In node.Materials
                    mat.SetProperty("doubleSided", True)
                Next
            Next

            ' For example, model.obj becomes Temp\model.obj, and filx now holds the output path.
            filx = tempDir + fileName

            select inde

                ' Any index other than 0 saves nothing.
                Case 0

                s.Save(filx, FileFormat.WavefrontOBJ)


            End Select


        Catch ex As Exception
            MessageBox.Show("Errore" + ex.Message)
        End Try


    End Sub

    Sub inizia()

        Dim stateSet As RenderState = new RenderState()
        stateSet.CullFace = true


    End Sub

    ' The start: the model's path comes from the command line; preview, its meshes, then its OBJ copy in the temp folder.
    Sub Main(args As String())
        ' With no argument, it prints usage and stops before touching any file.
        If args.Length = 0 Then
            Console.WriteLine("Uso: WindowsApp1 modello.obj")
            Return
        End If
        immax(args(0))
        Dim s As Scene = New Scene()
        s.Open(args(0))
        FindMeshes(s.RootNode)
        disa(args(0), 0)
    End Sub
End Module
