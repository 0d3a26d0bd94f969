''' <summary>
''' Sets the settings' MorphComponent flag to the passed Boolean, replacing its value.
''' </summary>
Friend NotInheritable Class lg
    Friend Shared Sub ttn(s As DocumentSettings, value As Boolean)
        s.MorphComponent = value
    End Sub
End Class
