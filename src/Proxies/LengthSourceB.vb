''' <summary>
''' Returns the Last's AMm value, unchanged.
''' </summary>
Friend NotInheritable Class LengthSourceB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.AMm
    End Function
End Class
