''' <summary>
''' Reads the CalfGirth value of the given Foot as a Double.
''' </summary>
Friend NotInheritable Class CalfReader
    Friend Shared Function GetCalf(o As Foot) As Double
        Return o.CalfGirth
    End Function
End Class
