''' <summary>
''' Returns PrintPrepOrthoticTiltAngle, the value InsertSetter03 writes.
''' </summary>
Friend NotInheritable Class InsertTiltReader
    Friend Shared Function GetTilt(o As Insert) As Double
        Return o.PrintPrepOrthoticTiltAngle
    End Function
End Class
