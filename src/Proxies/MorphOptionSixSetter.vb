''' <summary>
''' Stores the given flag in the settings' MorphComponent field.
''' </summary>
Friend NotInheritable Class MorphOptionSixSetter
    Friend Shared Sub Apply(s As DocumentSettings, value As Boolean)
        s.MorphComponent = value
    End Sub
End Class

