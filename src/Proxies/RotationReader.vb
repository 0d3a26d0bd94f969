''' <summary>
''' Returns the Last's MlMlc value as a Double.
''' </summary>
Friend NotInheritable Class RotationReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MlMlc
    End Function
End Class
