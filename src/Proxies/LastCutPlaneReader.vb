''' <summary>
''' GetPlane returns CLtLocalPlane; LastBasePlaneReader returns BallGirthLocalPlane instead.
''' </summary>
Friend NotInheritable Class LastCutPlaneReader
    Friend Shared Function GetPlane(o As Last) As Rhino.Geometry.Plane
        Return o.CLtLocalPlane
    End Function
End Class
