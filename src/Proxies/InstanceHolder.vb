Friend NotInheritable Class InstanceHolder088
    Friend Shared Function adzq(objects As Rhino.DocObjects.Tables.ObjectTable, filter As Rhino.DocObjects.ObjectType) As IEnumerable(Of Rhino.DocObjects.RhinoObject)
        Return objects.GetObjectList(filter)
    End Function
End Class
Friend NotInheritable Class InstanceHolder080
    Friend Shared Function GetFlag(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
    Friend Shared Function IsActive(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
    Friend Shared Function IsVisible(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
    Friend Shared Function IsLocked(layer As Rhino.DocObjects.Layer) As Boolean
        Return layer.IsVisible
    End Function
End Class

Friend NotInheritable Class InstanceHolder0082
    Friend Shared Function IsActive(o As Last) As Boolean
        Return o.Positioned
    End Function
    Friend Shared Function GetValue(o As Last) As Boolean
        Return o.Positioned
    End Function
End Class
