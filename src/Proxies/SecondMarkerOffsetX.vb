''' <summary>
''' Returns the SecondMarkerShiftX Double of an Insert, the X shift.
''' </summary>
Friend NotInheritable Class SecondMarkerOffsetX
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.SecondMarkerShiftX
    End Function
End Class
