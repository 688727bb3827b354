''' <summary>
''' Carries flood-fill settings: a colour tolerance, a fill colour and an untyped starting point.
''' </summary>
Friend Class PointedColorFloodFill

    Public Property Tolerance As Color
    Public Property FillColor As Color
    Public Property StartingPoint As Object

End Class
