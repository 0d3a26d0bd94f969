''' <summary>
''' Stores the given flag in the settings' PullSubDAndMeshesToTargetLast field.
''' </summary>
Friend NotInheritable Class MorphOptionFourSetter
    Friend Shared Sub Apply(s As DocumentSettings, value As Boolean)
        s.PullSubDAndMeshesToTargetLast = value
    End Sub
End Class

