''' <summary>
''' Returns the Last's InstepLengthMult number without changing it.
''' </summary>
Friend NotInheritable Class NegativeBoxTagSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepLengthMult
    End Function
End Class
