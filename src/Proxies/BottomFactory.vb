Friend NotInheritable Class BottomFactory
    ''' <summary>
    ''' Builds a new Bottom with its parameterless constructor, so every call yields a separate
    ''' instance.
    ''' </summary>
    Friend Shared Function Create() As Bottom
        Return New Bottom()
    End Function
End Class
