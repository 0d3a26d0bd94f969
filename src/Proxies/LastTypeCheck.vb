''' <summary>
''' IsSet returns the last's IncludeHangerPullHole flag.
''' </summary>
Friend NotInheritable Class LastTypeCheck
    Friend Shared Function IsSet(o As Last) As Boolean
        Return o.IncludeHangerPullHole
    End Function
End Class
