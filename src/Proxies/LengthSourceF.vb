''' <summary>
''' Returns the Last's AQl value, unchanged.
''' </summary>
Friend NotInheritable Class LengthSourceF
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AQl
    End Function
End Class
