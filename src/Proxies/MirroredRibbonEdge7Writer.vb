''' <summary>
''' Stores the given curve in the Insert's DTCSl3 field, replacing any earlier curve.
''' </summary>
Friend NotInheritable Class MirroredRibbonEdge7Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DTCSl3 = value
    End Sub
End Class
