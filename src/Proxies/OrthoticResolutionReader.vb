''' <summary>
''' Reads the MorphLast flag, the property OrthoticResolutionWriter sets.
''' </summary>
Friend NotInheritable Class OrthoticResolutionReader
    Friend Shared Function Read(s As DocumentSettings) As Boolean
        Return s.MorphLast
    End Function
End Class
