''' <summary>
''' Writes the supplied linear dimension into the Insert's DMlCSmCPOuter property unchanged.
''' </summary>
Friend NotInheritable Class gjf
    Friend Shared Sub ahom(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMlCSmCPOuter = value
    End Sub
End Class
