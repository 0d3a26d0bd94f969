Friend NotInheritable Class fqx
    ''' <summary>
    ''' Writes the given Double into Insert.MmCSlAngle; fth reads it back.
    ''' </summary>
    Friend Shared Sub agea(o As Insert, value As Double)
        o.MmCSlAngle = value
    End Sub
End Class
