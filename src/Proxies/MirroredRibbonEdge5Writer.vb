''' <summary>
''' Stores the given curve in the Insert's DTCSl1 field, replacing any earlier curve.
''' </summary>
Friend NotInheritable Class MirroredRibbonEdge5Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DTCSl1 = value
    End Sub
End Class
