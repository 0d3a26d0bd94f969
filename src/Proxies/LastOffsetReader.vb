''' <summary>
''' GetOffset and Invoke both return LastTopOffset, so either name reads the same value.
''' </summary>
Friend NotInheritable Class LastOffsetReader
    Friend Shared Function GetOffset(o As Last) As Double
        Return o.LastTopOffset
    End Function
    Friend Shared Function Invoke(o As Last) As Double
        Return o.LastTopOffset
    End Function
End Class
