''' <summary>
''' Three unrelated shared lookups. GetObjectId returns an Insert's InsertBodyID. Find returns the
''' Layer object matched by name. FindByFullPath returns a layer index, or the caller's
''' notFoundReturnValue when the path matches no layer.
''' </summary>
Friend NotInheritable Class LayerFinder
    Friend Shared Function GetObjectId(o As Insert) As Guid
        Return o.InsertBodyID
    End Function
    Friend Shared Function Find(layers As Rhino.DocObjects.Tables.LayerTable, name As String) As Rhino.DocObjects.Layer
        Return layers.FindName(name)
    End Function
    Friend Shared Function FindByFullPath(layers As Rhino.DocObjects.Tables.LayerTable, layerPath As String, notFoundReturnValue As Integer) As Integer
        Return layers.FindByFullPath(layerPath, notFoundReturnValue)
    End Function
End Class
