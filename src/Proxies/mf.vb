''' <summary>
''' Returns the settings' DataToMorph string; mg writes the same property.
''' </summary>
Friend NotInheritable Class mf
    Friend Shared Function tvj(s As DocumentSettings) As String
        Return s.DataToMorph
    End Function
End Class
