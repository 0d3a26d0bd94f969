''' <summary>
''' SetName, tou, Invoke and Apply all assign the string to ObjectAttributes.Name. They change the
''' attributes instance itself, so every later use of that same instance carries the new name.
''' </summary>
Friend NotInheritable Class AttributeNameSetter
    Friend Shared Sub SetName(attributes As Rhino.DocObjects.ObjectAttributes, name As String)
        attributes.Name = name
    End Sub
    Friend Shared Sub tou(attributes As Rhino.DocObjects.ObjectAttributes, name As String)
        attributes.Name = name
    End Sub
    Friend Shared Sub Invoke(attributes As Rhino.DocObjects.ObjectAttributes, name As String)
        attributes.Name = name
    End Sub
    Friend Shared Sub Apply(attributes As Rhino.DocObjects.ObjectAttributes, name As String)
        attributes.Name = name
    End Sub
End Class
