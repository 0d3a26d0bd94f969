Friend NotInheritable Class RhinoObjectListFactory
    ''' <summary>
    ''' Creates a new, empty list that callers fill through RhinoObjectListAdder.
    ''' </summary>
    Friend Shared Function Create() As List(Of Rhino.DocObjects.RhinoObject)
        Return New List(Of Rhino.DocObjects.RhinoObject)()
    End Function
End Class
