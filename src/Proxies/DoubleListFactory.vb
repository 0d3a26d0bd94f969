''' <summary>
''' Creates and returns a new, empty List(Of Double) on every call.
''' </summary>
Friend NotInheritable Class DoubleListFactory
    Friend Shared Function Create() As List(Of Double)
        Return New List(Of Double)()
    End Function
End Class
