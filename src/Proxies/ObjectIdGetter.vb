''' <summary>
''' GetId, Id and Invoke all return the Rhino object's Id, the Guid under which the object table
''' stores it.
''' </summary>
Friend NotInheritable Class ObjectIdGetter
    Friend Shared Function GetId(obj As Rhino.DocObjects.RhinoObject) As Guid
        Return obj.Id
    End Function
    Friend Shared Function Id(obj As Rhino.DocObjects.RhinoObject) As Guid
        Return obj.Id
    End Function
    Friend Shared Function Invoke(obj As Rhino.DocObjects.RhinoObject) As Guid
        Return obj.Id
    End Function
End Class
