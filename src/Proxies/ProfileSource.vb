Friend NotInheritable Class ProfileSource2
    Friend Shared Function GetProfileCurve(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.Profile
    End Function
End Class
