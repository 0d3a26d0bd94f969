''' <summary>
''' wlk returns the IncludeHangerPullHole flag of the given Last.
''' </summary>
Friend NotInheritable Class MarkerFlag
    Friend Shared Function wlk(o As Last) As Boolean
        Return o.IncludeHangerPullHole
    End Function
End Class
