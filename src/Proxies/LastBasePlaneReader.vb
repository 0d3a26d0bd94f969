''' <summary>
''' GetPlane returns BallGirthLocalPlane from a Last as stored, without computing anything.
''' </summary>
Friend NotInheritable Class LastBasePlaneReader
    Friend Shared Function GetPlane(o As Last) As Rhino.Geometry.Plane
        Return o.BallGirthLocalPlane
    End Function
End Class
