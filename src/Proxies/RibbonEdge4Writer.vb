''' <summary>
''' Stores a curve in DA3CSm4, the last of the DA3CSm edge fields.
''' </summary>
Friend NotInheritable Class RibbonEdge4Writer
    Friend Shared Sub Write(o As Insert, value As Rhino.Geometry.Curve)
        o.DA3CSm4 = value
    End Sub
End Class
