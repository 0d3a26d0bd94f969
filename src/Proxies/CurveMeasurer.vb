''' <summary>
''' Reads the IncludeChopToe flag of a last. All five methods return it unchanged, and that includes
''' HasHeelCut whatever its name says. CurveMover writes the same flag.
''' </summary>
Friend NotInheritable Class CurveMeasurer
    Friend Shared Function whk(l As Last) As Boolean
        Return l.IncludeChopToe
    End Function
    Friend Shared Function HasValue(l As Last) As Boolean
        Return l.IncludeChopToe
    End Function
    Friend Shared Function Read(ByVal l As Last) As Boolean
        Return l.IncludeChopToe
    End Function
    Friend Shared Function HasHeelCut(l As Last) As Boolean
        Return l.IncludeChopToe
    End Function
    Friend Shared Function IsActive(l As Last) As Boolean
        Return l.IncludeChopToe
    End Function
End Class
