''' <summary>
''' Both methods select the object when selected is True and deselect it when selected is False.
''' They read obj.Id first, so obj must not be Nothing. Each returns the table's Select result.
''' </summary>
Friend NotInheritable Class ObjectSelector
    Friend Shared Function SelectObject(objects As Rhino.DocObjects.Tables.ObjectTable, obj As Rhino.DocObjects.RhinoObject, selected As Boolean) As Boolean
        Return objects.Select(obj.Id, selected)
    End Function
    Friend Shared Function [Select](objects As Rhino.DocObjects.Tables.ObjectTable, obj As Rhino.DocObjects.RhinoObject, selected As Boolean) As Boolean
        Return objects.Select(obj.Id, selected)
    End Function
End Class
