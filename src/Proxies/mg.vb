''' <summary>
''' Writes the given string into the settings' DataToMorph, read back by mf.
''' </summary>
Friend NotInheritable Class mg
    Friend Shared Sub tvl(s As DocumentSettings, value As String)
        s.DataToMorph = value
    End Sub
End Class
