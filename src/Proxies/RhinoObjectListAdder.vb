Friend NotInheritable Class RhinoObjectListAdder
    ''' <summary>
    ''' Appends one RhinoObject to the caller's list; duplicates and Nothing are added as given.
    ''' </summary>
    Friend Shared Sub Add(list As List(Of Rhino.DocObjects.RhinoObject), item As Rhino.DocObjects.RhinoObject)
        list.Add(item)
    End Sub
End Class
