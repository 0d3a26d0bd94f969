''' <summary>
''' Stores the given curve in the Insert's DTCSm3 field, replacing any earlier curve.
''' </summary>
Friend NotInheritable Class MirroredRibbonEdge3Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DTCSm3 = value
    End Sub
End Class
