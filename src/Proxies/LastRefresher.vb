''' <summary>
''' Calls AddToDocument with the caller's baseOnly flag; LastRegistrar always passes False instead.
''' </summary>
Friend NotInheritable Class LastRefresher
    Friend Shared Sub Refresh(o As Last, doc As Rhino.RhinoDoc, baseOnly As Boolean)
        o.AddToDocument(doc, baseOnly)
    End Sub
End Class
