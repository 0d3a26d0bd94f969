Friend NotInheritable Class fqn
    ''' <summary>
    ''' Writes the given Double into Insert.MlCSlAngle; ftc reads it back.
    ''' </summary>
    Friend Shared Sub agdg(o As Insert, value As Double)
        o.MlCSlAngle = value
    End Sub
End Class
