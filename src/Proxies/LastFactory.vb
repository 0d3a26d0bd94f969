''' <summary>
''' Create builds a fresh Last with its parameterless constructor, unlike the Clone-based creators.
''' </summary>
Friend NotInheritable Class LastFactory
    Friend Shared Function Create() As Last
        Return New Last()
    End Function
End Class
