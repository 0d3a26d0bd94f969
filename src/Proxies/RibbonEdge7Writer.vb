''' <summary>
''' Stores a curve in the Insert's DA3CSl3, the last of the DA3CSl edge fields.
''' </summary>
Friend NotInheritable Class RibbonEdge7Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DA3CSl3 = value
    End Sub
End Class
