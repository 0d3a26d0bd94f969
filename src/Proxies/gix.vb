''' <summary>
''' Stores the supplied linear dimension into the Insert's DMlCSmHeight property unchanged.
''' </summary>
Friend NotInheritable Class gix
    Friend Shared Sub ahnw(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMlCSmHeight = value
    End Sub
End Class
