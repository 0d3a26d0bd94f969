''' <summary>
''' Stores a curve in DA3CSm2, alongside the fields set by RibbonEdge1, 3 and 4.
''' </summary>
Friend NotInheritable Class RibbonEdge2Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DA3CSm2 = value
    End Sub
End Class
