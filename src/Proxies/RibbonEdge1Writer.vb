''' <summary>
''' Stores a curve in the Insert's DA3CSm1, the first of four DA3CSm edge fields.
''' </summary>
Friend NotInheritable Class RibbonEdge1Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DA3CSm1 = value
    End Sub
End Class
