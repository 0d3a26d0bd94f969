''' <summary>
''' Returns the SecondMarkerShiftY Double of an Insert, the Y shift.
''' </summary>
Friend NotInheritable Class SecondMarkerOffsetY
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.SecondMarkerShiftY
    End Function
End Class
