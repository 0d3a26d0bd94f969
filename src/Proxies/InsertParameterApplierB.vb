''' <summary>
''' Runs Insert.BuildAlternateGeometry against the document and returns its Boolean result;
''' InsertVisuRemover makes the same call.
''' </summary>
Friend NotInheritable Class InsertParameterApplierB
    Friend Shared Function Apply(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildAlternateGeometry(doc)
    End Function
End Class
