''' <summary>
''' Sets MorphLast, the flag OrthoticResolutionReader returns.
''' </summary>
Friend NotInheritable Class OrthoticResolutionWriter
    Friend Shared Sub Write(s As DocumentSettings, value As Boolean)
        s.MorphLast = value
    End Sub
End Class
