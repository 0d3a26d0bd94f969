''' <summary>
''' Stores the given linear dimension into the Insert's DMmCSmHeight property unchanged.
''' </summary>
Friend NotInheritable Class gjx
    Friend Shared Sub ahpw(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMmCSmHeight = value
    End Sub
End Class
