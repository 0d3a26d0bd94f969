''' <summary>
''' Reads ToeWallCurveExitAngleHlMult from a Last with no conversion.
''' </summary>
Friend NotInheritable Class OffsetYSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleHlMult
    End Function
End Class
