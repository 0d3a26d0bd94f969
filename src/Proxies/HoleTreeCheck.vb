''' <summary>
''' Reports the IncludeHangerPullHole Boolean of the given Last as the property yields it.
''' </summary>
Friend NotInheritable Class HoleTreeCheck
    Friend Shared Function IsSet(o As Last) As Boolean
        Return o.IncludeHangerPullHole
    End Function
End Class
