''' <summary>
''' Returns the Point3d in the given Bottom's ScalpEndPointCenter property.
''' </summary>
Friend NotInheritable Class pod
    Friend Shared Function azxx(b As Bottom) As Rhino.Geometry.Point3d
        Return b.ScalpEndPointCenter
    End Function
End Class
