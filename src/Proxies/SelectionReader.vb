''' <summary>
''' Builds an empty name list and reads selected objects the way SelectedObjectsReader does.
''' </summary>
Friend NotInheritable Class SelectionReader
    ''' <summary>
    ''' Each call returns a new list, so callers can fill it without sharing state.
    ''' </summary>
    Friend Shared Function GetSelection() As List(Of String)
        Return New List(Of String)()
    End Function
    Friend Shared Function GetSelected(objects As Rhino.DocObjects.Tables.ObjectTable, includeLights As Boolean, includeGrips As Boolean) As IEnumerable(Of Rhino.DocObjects.RhinoObject)
        Return objects.GetSelectedObjects(includeLights, includeGrips)
    End Function
End Class
