''' <summary>
''' Returns the Boolean from Insert.ApplyLayerFilters for the given document.
''' </summary>
Friend NotInheritable Class InsertRegistrar
    Friend Shared Function Register(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.ApplyLayerFilters(doc)
    End Function
End Class
