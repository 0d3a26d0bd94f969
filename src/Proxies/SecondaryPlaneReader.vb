''' <summary>
''' Returns a Bottom's HeelMidwayLocalPlane; Plane is a structure, so it is copied.
''' </summary>
Friend NotInheritable Class SecondaryPlaneReader
    Friend Shared Function Read(b As Bottom) As Rhino.Geometry.Plane
        Return b.HeelMidwayLocalPlane
    End Function
End Class
