''' <summary>
''' Returns the HProfileCSAngle value of an Insert as a Double.
''' </summary>
Friend NotInheritable Class EdgeAngleReader
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.HProfileCSAngle
    End Function
End Class
