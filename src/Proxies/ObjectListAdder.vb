''' <summary>
''' Appends the Rhino object to the end of the list, so the order of calls is kept.
''' </summary>
Friend NotInheritable Class ObjectListAdder
    Friend Shared Sub Add(items As List(Of Rhino.DocObjects.RhinoObject), item As Rhino.DocObjects.RhinoObject)
        items.Add(item)
    End Sub
End Class
