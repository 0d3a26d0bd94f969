''' <summary>
''' GetDistance returns a Bottom's SupportPlateBoundaryOffset, while GetValue returns an Insert's
''' GrooveDepth. The argument type decides which one is called.
''' </summary>
Friend NotInheritable Class OffsetDistanceReader
    Friend Shared Function GetDistance(o As Bottom) As Double
        Return o.SupportPlateBoundaryOffset
    End Function
    Friend Shared Function GetValue(o As Insert) As Double
        Return o.GrooveDepth
    End Function
End Class
