''' <summary>
''' Passes the document and the includeAll flag to Insert.AddSlicedMeshes and returns its Boolean
''' result.
''' </summary>
Friend NotInheritable Class InsertShapeLocker
    Friend Shared Function Apply(o As Insert, doc As Rhino.RhinoDoc, includeAll As Boolean) As Boolean
        Return o.AddSlicedMeshes(doc, includeAll)
    End Function
End Class
