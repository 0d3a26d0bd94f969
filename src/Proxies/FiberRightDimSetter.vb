''' <summary>
''' Stores an angular dimension in an Insert's DHCSlAngle, which FiberRightDimGetter reads.
''' </summary>
Friend NotInheritable Class FiberRightDimSetter
    Friend Shared Sub Apply(o As Insert, value As Rhino.Geometry.AngularDimension)
        o.DHCSlAngle = value
    End Sub
End Class
