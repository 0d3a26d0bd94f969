''' <summary>
''' Writes the supplied angular dimension into the Insert's DMlCSlAngle property as given.
''' </summary>
Friend NotInheritable Class gjt
    Friend Shared Sub ahpo(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DMlCSlAngle = value
    End Sub
End Class
