Friend NotInheritable Class DocumentIdReader
    Friend Shared Function Read(doc As Rhino.RhinoDoc, name As String) As Guid
        Return doc.Objects.GetObjectList(New Rhino.DocObjects.ObjectEnumeratorSettings With {.NameFilter = name}).Select(Function(o) o.Id).FirstOrDefault()
    End Function
End Class
