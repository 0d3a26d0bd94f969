''' <summary>
''' Stores the given flag in the settings' MorphSourceIsLeft field.
''' </summary>
Friend NotInheritable Class MorphOptionOneSetter
    Friend Shared Sub Apply(s As DocumentSettings, value As Boolean)
        s.MorphSourceIsLeft = value
    End Sub
End Class

