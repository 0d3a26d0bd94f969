''' <summary>
''' Stores the given linear dimension in the Insert's DMmCSmCPOuter property unchanged.
''' </summary>
Friend NotInheritable Class gkf
    Friend Shared Sub ahqm(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMmCSmCPOuter = value
    End Sub
End Class
