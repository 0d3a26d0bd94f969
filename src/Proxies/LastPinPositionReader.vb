''' <summary>
''' Returns PercentDistanceFromBackOfLast, which LastSetter07 and LastValueSetter07 write.
''' </summary>
Friend NotInheritable Class LastPinPositionReader
    Friend Shared Function GetPinPosition(o As Last) As Double
        Return o.PercentDistanceFromBackOfLast
    End Function
End Class
