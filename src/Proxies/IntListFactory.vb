''' <summary>
''' Creates a new, empty List(Of Integer) on each call, so callers never share one.
''' </summary>
Friend NotInheritable Class IntListFactory
    Friend Shared Function Create() As List(Of Integer)
        Return New List(Of Integer)()
    End Function
End Class
