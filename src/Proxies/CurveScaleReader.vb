''' <summary>
''' Reads the BallWidthPerp value of a last. The three methods return the same Double under
''' different names.
''' </summary>
Friend NotInheritable Class CurveScaleReader
    Friend Shared Function uyr(l As Last) As Double
        Return l.BallWidthPerp
    End Function
    Friend Shared Function GetScaleUpdate(l As Last) As Double
        Return l.BallWidthPerp
    End Function
    Friend Shared Function ReadScale(l As Last) As Double
        Return l.BallWidthPerp
    End Function
End Class
