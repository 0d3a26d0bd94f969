''' <summary>
''' Stores the given flag in the settings' MorphLast field.
''' </summary>
Friend NotInheritable Class MorphOptionFiveSetter
    Friend Shared Sub Apply(s As DocumentSettings, value As Boolean)
        s.MorphLast = value
    End Sub
End Class

