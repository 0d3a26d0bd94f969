''' <summary>
''' Returns the ToeStyleNumber of a Last as a Double; Read, akgy and GetValue all read that same
''' property, so any of them gives the same number.
''' </summary>
Friend NotInheritable Class DimensionTypeReader
    Friend Shared Function Read(l As Last) As Double
        Return l.ToeStyleNumber
    End Function
    Friend Shared Function akgy(l As Last) As Double
        Return l.ToeStyleNumber
    End Function
    Friend Shared Function GetValue(l As Last) As Double
        Return l.ToeStyleNumber
    End Function
End Class
