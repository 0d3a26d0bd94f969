''' <summary>
''' Reads a Last's InstepGirth as a Double, unchanged.
''' </summary>
Friend NotInheritable Class PatternValueReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepGirth
    End Function
End Class
