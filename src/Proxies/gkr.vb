''' <summary>
''' Sets the Insert's DMmCSmAngle to the given angular dimension, replacing the old one.
''' </summary>
Friend NotInheritable Class gkr
    Friend Shared Sub ahrk(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DMmCSmAngle = value
    End Sub
End Class
