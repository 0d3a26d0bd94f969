''' <summary>
''' Stores a curve in DA3CSl1; Edge5 to Edge7 fill DA3CSl1 through DA3CSl3 in order.
''' </summary>
Friend NotInheritable Class RibbonEdge5Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DA3CSl1 = value
    End Sub
End Class
