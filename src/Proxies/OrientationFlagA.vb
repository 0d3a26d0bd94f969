''' <summary>
''' Reads IsCLbxyEditingVertical typed as Object, so callers must convert it themselves.
''' </summary>
Friend NotInheritable Class OrientationFlagA
    Friend Shared Function GetValue(s As DocumentSettings) As Object
        Return s.IsCLbxyEditingVertical
    End Function
End Class
