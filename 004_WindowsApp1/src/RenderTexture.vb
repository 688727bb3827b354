''' <summary>
''' Empty class that declares no fields, properties or methods.
''' </summary>
Class RenderTexture
End Class
