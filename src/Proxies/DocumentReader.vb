Friend NotInheritable Class DocumentReader
    Friend Shared Function Read(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.NamedViewTable
        Return doc.NamedViews
    End Function
    Friend Shared Function GetNamedViews(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.NamedViewTable
        Return doc.NamedViews
    End Function
    ' EndEdit's view restore, the twin of EditCurve's (find by name, then restore animated or directly).
    Friend Shared Function GetLayers(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.NamedViewTable
        Return doc.NamedViews
    End Function
End Class
