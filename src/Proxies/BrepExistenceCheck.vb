''' <summary>
''' Each of the five methods returns the IncludeBottom flag of a Bottom object and does nothing
''' else, so they are interchangeable. A Nothing argument throws NullReferenceException.
''' </summary>
Friend NotInheritable Class BrepExistenceCheck
    Friend Shared Function Check(o As Bottom) As Boolean
        Return o.IncludeBottom
    End Function
    Friend Shared Function Exists(o As Bottom) As Boolean
        Return o.IncludeBottom
    End Function
    Friend Shared Function HasShape(o As Bottom) As Boolean
        Return o.IncludeBottom
    End Function
    Friend Shared Function Invoke(o As Bottom) As Boolean
        Return o.IncludeBottom
    End Function
    Friend Shared Function Read(o As Bottom) As Boolean
        Return o.IncludeBottom
    End Function
End Class
