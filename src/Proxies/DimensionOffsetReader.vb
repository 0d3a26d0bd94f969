''' <summary>
''' Returns the Double BallWidthPerp of a Last without changing it.
''' </summary>
Friend NotInheritable Class DimensionOffsetReader
    Friend Shared Function GetValue(o As Last) As Double
        Return o.BallWidthPerp
    End Function
End Class
