''' <summary>
''' Returns the Last's AQm value, unchanged.
''' </summary>
Friend NotInheritable Class LengthSourceG
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AQm
    End Function
End Class
