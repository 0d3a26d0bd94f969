Friend NotInheritable Class RotationAngleReader
    Friend Shared Function wrk(o As Last) As Double
        Return o.TiltOfCutFromInstepGirthPlane
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.TiltOfCutFromInstepGirthPlane
    End Function
End Class
