''' <summary>
''' Stores the passed curve in the Insert's DMmCSl2 property unchanged.
''' </summary>
Friend NotInheritable Class gkp
    Friend Shared Sub ahrg(o As Insert, value As Rhino.Geometry.Curve)
        o.DMmCSl2 = value
    End Sub
End Class
