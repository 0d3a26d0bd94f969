''' <summary>
''' Stores the given curve in the Insert's DTCSl2 field, replacing any earlier curve.
''' </summary>
Friend NotInheritable Class MirroredRibbonEdge6Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DTCSl2 = value
    End Sub
End Class
