Friend NotInheritable Class fqm
    ''' <summary>
    ''' Writes the given Double into Insert.MlCSmAngle; ftb reads it back.
    ''' </summary>
    Friend Shared Sub agde(o As Insert, value As Double)
        o.MlCSmAngle = value
    End Sub
End Class
