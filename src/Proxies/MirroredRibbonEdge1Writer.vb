''' <summary>
''' Stores the given curve in the Insert's DTCSm1 field, replacing any earlier curve.
''' </summary>
Friend NotInheritable Class MirroredRibbonEdge1Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DTCSm1 = value
    End Sub
End Class
