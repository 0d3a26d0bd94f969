''' <summary>
''' Reads FirstMarkerShiftY from an Insert; FirstMarkerOffsetX reads the X counterpart.
''' </summary>
Friend NotInheritable Class FirstMarkerOffsetY
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.FirstMarkerShiftY
    End Function
End Class
