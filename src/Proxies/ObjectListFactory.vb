''' <summary>
''' Creates a new empty list of Rhino objects each time it is called.
''' </summary>
Friend NotInheritable Class ObjectListFactory
    Friend Shared Function Create() As List(Of Rhino.DocObjects.RhinoObject)
        Return New List(Of Rhino.DocObjects.RhinoObject)()
    End Function
End Class
