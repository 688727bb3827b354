' Holds glTF save flags, a buffer file name and an optional material converter. The constructor
' stores a late-bound object and calls its GLTFSaveOptions and SetProperty members.
Imports System.Drawing.Imaging
Imports System.Runtime.CompilerServices
Imports Aspose.ThreeD.Shading

Class GltfSaveOptions

    Public Property EmbedAssets As Boolean
    Public Property UseCommonMaterials As Boolean
    Public Property BufferFile As string
    Friend MaterialConverter As Func(Of Material, Object)
    Public Sub New(gLTF2 As Object)
        ' VB names ignore case, so GLTF2 here is the parameter and Me.GLTF2 is the field.
        Me.GLTF2 = GLTF2
        gLTF2.GLTFSaveOptions()
        gLTF2.SetProperty("doubleSided", True)


    End Sub
    Dim GLTF2
End Class
