''' <summary>
''' Returns the last's Kp point as stored in that property.
''' </summary>
Friend NotInheritable Class LastPointReader
    Friend Shared Function GetPoint(l As Last) As Rhino.Geometry.Point3d
        Return l.Kp
    End Function
End Class
