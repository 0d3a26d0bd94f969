''' <summary>
''' Returns Rhino's WorldYZ plane, whose normal is the world X axis.
''' </summary>
Friend NotInheritable Class PlaneProviderA
    Friend Shared Function wry() As Rhino.Geometry.Plane
        Return Rhino.Geometry.Plane.WorldYZ
    End Function
End Class
