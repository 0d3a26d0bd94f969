''' <summary>
''' Stores the given curve in the Insert's DTCSm2 field, replacing any earlier curve.
''' </summary>
Friend NotInheritable Class MirroredRibbonEdge2Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DTCSm2 = value
    End Sub
End Class
