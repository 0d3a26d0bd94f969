Friend NotInheritable Class LastLoader
    Friend Shared Function Load(o As Last, doc As Rhino.RhinoDoc) As Object
        Return o.ApplyObjectFlags(doc)
    End Function
End Class
