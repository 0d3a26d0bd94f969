Friend NotInheritable Class DocumentReader
    Friend Shared Function Read(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.NamedViewTable
        Return doc.NamedViews
    End Function
    Friend Shared Function GetNamedViews(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.NamedViewTable
        Return doc.NamedViews
    End Function
    Friend Shared Function GetLayers(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.LayerTable
        Return doc.Layers
    End Function
End Class
