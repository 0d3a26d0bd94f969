''' <summary>
''' Both methods return a Rhino object's Attributes. Edits made on those attributes reach the
''' document after the object's CommitChanges, which ObjectRemover wraps.
''' </summary>
Friend NotInheritable Class ObjectAccessor
    Friend Shared Function GetAttributes(obj As Rhino.DocObjects.RhinoObject) As Rhino.DocObjects.ObjectAttributes
        Return obj.Attributes
    End Function
    Friend Shared Function Attributes(obj As Rhino.DocObjects.RhinoObject) As Rhino.DocObjects.ObjectAttributes
        Return obj.Attributes
    End Function
End Class
