''' <summary>
''' Passes the document and flag to Insert.AddGeometryObjects, the same call InsertRefresher's
''' three-argument Refresh makes.
''' </summary>
Friend NotInheritable Class InsertRedrawer
    Friend Shared Sub Invoke(o As Insert, doc As Rhino.RhinoDoc, flag As Boolean)
        o.AddGeometryObjects(doc, flag)
    End Sub
End Class
