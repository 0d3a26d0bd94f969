''' <summary>
''' All four methods return the same SizeIndex of a Last, so GetIndex, GetLeftIndex, GetShiftIndex
''' and Resolve are interchangeable.
''' </summary>
Friend NotInheritable Class IndexResolver
    Friend Shared Function GetIndex(o As Last) As Integer
        Return o.SizeIndex
    End Function
    Friend Shared Function GetLeftIndex(o As Last) As Integer
        Return o.SizeIndex
    End Function
    Friend Shared Function GetShiftIndex(o As Last) As Integer
        Return o.SizeIndex
    End Function
    Friend Shared Function Resolve(o As Last) As Integer
        Return o.SizeIndex
    End Function
End Class
