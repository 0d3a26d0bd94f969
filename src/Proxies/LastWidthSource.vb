''' <summary>
''' Returns BallWidth, the property that LastValueWriterB writes, not OverallBallWidth.
''' </summary>
Friend NotInheritable Class LastWidthSource
    Friend Shared Function GetWidth(o As Last) As Double
        Return o.BallWidth
    End Function
End Class
