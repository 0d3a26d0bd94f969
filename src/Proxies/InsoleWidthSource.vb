''' <summary>
''' Returns a Last's OverallBallWidth as a Double.
''' </summary>
Friend NotInheritable Class InsoleWidthSource
    Friend Shared Function GetWidth(o As Last) As Double
        Return o.OverallBallWidth
    End Function
End Class
