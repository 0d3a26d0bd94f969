''' <summary>
''' Reads FirstMarkerShortSide from an Insert, pairing with FirstMarkerLength's long side.
''' </summary>
Friend NotInheritable Class FirstMarkerWidth
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.FirstMarkerShortSide
    End Function
End Class
