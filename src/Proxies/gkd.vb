''' <summary>
''' Assigns the supplied linear dimension to the Insert's DMmCSmCPInner, overwriting the old value.
''' </summary>
Friend NotInheritable Class gkd
    Friend Shared Sub ahqi(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMmCSmCPInner = value
    End Sub
End Class
