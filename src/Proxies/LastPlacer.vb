Friend NotInheritable Class LastPlacer
    Friend Shared Sub Place(o As Last, doc As Rhino.RhinoDoc)
        o.ApplyObjectFlags(doc)
    End Sub
End Class
