''' <summary>
''' wsc returns the last's RailGuideClearance value unchanged.
''' </summary>
Friend NotInheritable Class CutterOffsetReader
    Friend Shared Function wsc(o As Last) As Double
        Return o.RailGuideClearance
    End Function
End Class
