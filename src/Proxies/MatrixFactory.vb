''' <summary>
''' Returns a new, empty nested list of Doubles on each call, so no list is shared.
''' </summary>
Friend NotInheritable Class MatrixFactory
    Friend Shared Function Create() As List(Of List(Of Double))
        Return New List(Of List(Of Double))()
    End Function
End Class
