''' <summary>
''' Returns the Mc point of the given Bottom as a Point3d, without changing the Bottom.
''' </summary>
Friend NotInheritable Class AxisStartReader
    Friend Shared Function GetAxisStart(b As Bottom) As Rhino.Geometry.Point3d
        Return b.Mc
    End Function
End Class
