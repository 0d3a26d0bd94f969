''' <summary>
''' Returns the Last's TiltOfCutFromInstepGirthPlane number as a Double.
''' </summary>
Friend NotInheritable Class RotationAngleReader
    Friend Shared Function Read(o As Last) As Double
        Return o.TiltOfCutFromInstepGirthPlane
    End Function
End Class
