''' <summary>
''' Reads the OverallBallWidthPerp measurement of a Last as a Double and returns it as it stands.
''' </summary>
Friend NotInheritable Class ArcDimensionTagSourceB
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OverallBallWidthPerp
    End Function
End Class
