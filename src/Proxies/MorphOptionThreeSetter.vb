''' <summary>
''' Stores the given flag in the settings' PullCurvesToTargetLast field.
''' </summary>
Friend NotInheritable Class MorphOptionThreeSetter
    Friend Shared Sub Apply(s As DocumentSettings, value As Boolean)
        s.PullCurvesToTargetLast = value
    End Sub
End Class

