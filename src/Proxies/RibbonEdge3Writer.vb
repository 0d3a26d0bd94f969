''' <summary>
''' Stores a curve in the Insert's DA3CSm3 field, replacing its previous value.
''' </summary>
Friend NotInheritable Class RibbonEdge3Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DA3CSm3 = value
    End Sub
End Class
