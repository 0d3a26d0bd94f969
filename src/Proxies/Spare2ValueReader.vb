''' <summary>
''' Reads ToeSpring from a Last, returning the stored Double unchanged.
''' </summary>
Friend NotInheritable Class Spare2ValueReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeSpring
    End Function
End Class
