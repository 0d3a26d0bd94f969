''' <summary>
''' Reads ToeWallCurveExitAngleHl from a Last, the value OutputWriter066 stores.
''' </summary>
Friend NotInheritable Class OffsetXSource
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ToeWallCurveExitAngleHl
    End Function
End Class
