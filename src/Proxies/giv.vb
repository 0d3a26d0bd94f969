''' <summary>
''' Assigns the given linear dimension to the Insert's DMlDepth, replacing whatever it held.
''' </summary>
Friend NotInheritable Class giv
    Friend Shared Sub ahns(o As Insert, value As Rhino.Geometry.LinearDimension)
        o.DMlDepth = value
    End Sub
End Class
