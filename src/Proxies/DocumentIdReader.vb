''' <summary>
''' Looks up an object's Guid by name through BrepOperations.FindObjectIdByName on the given
''' document.
''' </summary>
Friend NotInheritable Class DocumentIdReader
    Friend Shared Function Read(doc As Rhino.RhinoDoc, name As String) As Guid
        Return BrepOperations.FindObjectIdByName(doc, name)
    End Function
End Class
