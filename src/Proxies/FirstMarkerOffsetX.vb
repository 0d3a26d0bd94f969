''' <summary>
''' Reads FirstMarkerShiftX from an Insert; FirstMarkerOffsetY reads the Y counterpart.
''' </summary>
Friend NotInheritable Class FirstMarkerOffsetX
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.FirstMarkerShiftX
    End Function
End Class
