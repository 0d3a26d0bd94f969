''' <summary>
''' Stores an angular dimension in an Insert's DHCSmAngle, which FiberLeftDimGetter reads.
''' </summary>
Friend NotInheritable Class FiberLeftDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DHCSmAngle = value
    End Sub
End Class
