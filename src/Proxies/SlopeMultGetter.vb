''' <summary>
''' Returns the SlopeMult value of an Insert with no conversion or checks.
''' </summary>
Friend NotInheritable Class SlopeMultGetter
    Friend Shared Function Invoke(o As Insert) As Double
        Return o.SlopeMult
    End Function
End Class
