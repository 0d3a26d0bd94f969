Friend NotInheritable Class fqw
    ''' <summary>
    ''' Writes the given Double into Insert.MmCSmAngle; ftg reads it back.
    ''' </summary>
    Friend Shared Sub agdy(o As Insert, value As Double)
        o.MmCSmAngle = value
    End Sub
End Class
