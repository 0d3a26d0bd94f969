''' <summary>
''' Returns what ApplyObjectFlags yields for the document, as LastLoader's two-argument Load does.
''' </summary>
Friend NotInheritable Class LastPlacer
    Friend Shared Function Place(o As Last, doc As Rhino.RhinoDoc) As Object
        Return o.ApplyObjectFlags(doc)
    End Function
End Class
