''' <summary>
''' Reads FirstMarkerLongSide from an Insert; FirstMarkerWidth reads the matching
''' FirstMarkerShortSide.
''' </summary>
Friend NotInheritable Class FirstMarkerLength
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.FirstMarkerLongSide
    End Function
End Class
