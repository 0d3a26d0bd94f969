''' <summary>
''' Stores a curve in the Insert's DA3CSl2, between the fields of RibbonEdge5 and RibbonEdge7.
''' </summary>
Friend NotInheritable Class RibbonEdge6Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DA3CSl2 = value
    End Sub
End Class
