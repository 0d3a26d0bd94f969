''' <summary>
''' Reports whether TrimLastByInsertSurfaceWasTrue is set on the given OptionsForm instance.
''' </summary>
Friend NotInheritable Class SkipRebuildOption
    Friend Shared Function Read(ByVal f As OptionsForm) As Boolean
        Return f.TrimLastByInsertSurfaceWasTrue
    End Function
End Class
