''' <summary>
''' Runs Insert.DesignSurfaces against the given document and returns its Boolean unchanged.
''' </summary>
Friend NotInheritable Class SideBuilder
    Friend Shared Function Build(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.DesignSurfaces(doc)
    End Function
End Class
