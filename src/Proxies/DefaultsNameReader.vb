''' <summary>
''' Read returns the settings' DataToMorph, the property that DefaultsNameWriter sets.
''' </summary>
Friend NotInheritable Class DefaultsNameReader
    Friend Shared Function Read(s As DocumentSettings) As String
        Return s.DataToMorph
    End Function
End Class
