''' <summary>
''' Returns the ScalpEndPointCenter point of a Bottom as a Point3d, without changing the Bottom.
''' </summary>
Friend NotInheritable Class AxisEndReader
    Friend Shared Function GetAxisEnd(b As Bottom) As Rhino.Geometry.Point3d
        Return b.ScalpEndPointCenter
    End Function
End Class
