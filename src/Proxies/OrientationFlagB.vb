''' <summary>
''' Reads IsCLbxyEditingUpsideDown typed as Object, so callers must convert it themselves.
''' </summary>
Friend NotInheritable Class OrientationFlagB
    Friend Shared Function GetValue(s As DocumentSettings) As Object
        Return s.IsCLbxyEditingUpsideDown
    End Function
End Class
