''' <summary>
''' Reads the LateralBallWidthPerp measurement of a Last as a Double and returns it as it stands.
''' </summary>
Friend NotInheritable Class ArcDimensionTagSourceA
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LateralBallWidthPerp
    End Function
End Class
