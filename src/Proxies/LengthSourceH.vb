''' <summary>
''' Returns the Last's AHmMult value, unchanged.
''' </summary>
Friend NotInheritable Class LengthSourceH
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AHmMult
    End Function
End Class
