Friend NotInheritable Class LastOffsetReader
    Friend Shared Function Invoke(o As Last) As Double
        Return o.LastTopOffset
    End Function
End Class
