''' <summary>
''' Expose a Rhino document's tables through static helpers: DocumentAccess3 returns doc.Layers and
''' DocumentAccess2 returns doc.Objects. Each method is a one-line pass-through that keeps nothing
''' between calls, so every call reads the table from whichever document is passed in.
''' </summary>
Friend NotInheritable Class DocumentAccess3
    Friend Shared Function GetLayers(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.LayerTable
        Return doc.Layers
    End Function
    Friend Shared Function Layers(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.LayerTable
        Return doc.Layers
    End Function
End Class

''' <summary>
''' Five names, one result: each method returns the given document's ObjectTable.
''' </summary>
Friend NotInheritable Class DocumentAccess2
    Friend Shared Function GetDocument(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ObjectTable
        Return doc.Objects
    End Function
    Friend Shared Function GetObjectTable(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ObjectTable
        Return doc.Objects
    End Function
    Friend Shared Function GetObjects(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ObjectTable
        Return doc.Objects
    End Function
    Friend Shared Function Invoke(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ObjectTable
        Return doc.Objects
    End Function
    Friend Shared Function Objects(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ObjectTable
        Return doc.Objects
    End Function
End Class

