Friend NotInheritable Class dpp
    ''' <summary>
    ''' Sets DocumentSettings.MorphSourceIsLeft to the given Boolean value.
    ''' </summary>
    Friend Shared Sub acbm(s As DocumentSettings, value As Boolean)
        s.MorphSourceIsLeft = value
    End Sub
End Class
