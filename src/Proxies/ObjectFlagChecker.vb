''' <summary>
''' Check, IsSet, azwv and IsFlagged all return the same Boolean, PlatformScalp, read from the
''' Bottom. Any of the four can stand for another without changing the result.
''' </summary>
Friend NotInheritable Class ObjectFlagChecker
    Friend Shared Function Check(b As Bottom) As Boolean
        Return b.PlatformScalp
    End Function
    Friend Shared Function IsSet(b As Bottom) As Boolean
        Return b.PlatformScalp
    End Function
    Friend Shared Function azwv(b As Bottom) As Boolean
        Return b.PlatformScalp
    End Function
    Friend Shared Function IsFlagged(b As Bottom) As Boolean
        Return b.PlatformScalp
    End Function
End Class
