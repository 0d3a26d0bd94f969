''' <summary>
''' Returns the last's CAStLocalPlane, a Plane structure, by value.
''' </summary>
Friend NotInheritable Class LastPlaneReader
    Friend Shared Function Read(ByVal l As Last) As Rhino.Geometry.Plane
        Return l.CAStLocalPlane
    End Function
End Class
