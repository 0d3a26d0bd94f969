''' <summary>
''' Sets the Insert's DMlCSmAngle to the given angular dimension, replacing the old one.
''' </summary>
Friend NotInheritable Class gjr
    Friend Shared Sub ahpk(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DMlCSmAngle = value
    End Sub
End Class
