''' <summary>
''' Stores the given flag in the settings' MorphTargetIsLeft field.
''' </summary>
Friend NotInheritable Class MorphOptionTwoSetter
    Friend Shared Sub Apply(s As DocumentSettings, value As Boolean)
        s.MorphTargetIsLeft = value
    End Sub
End Class

