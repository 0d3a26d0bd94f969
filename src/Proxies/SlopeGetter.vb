''' <summary>
''' Returns the Slope value of an Insert with no conversion or checks.
''' </summary>
Friend NotInheritable Class SlopeGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.Slope
    End Function
End Class
