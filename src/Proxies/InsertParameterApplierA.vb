''' <summary>
''' Runs Insert.BuildGeometry against the document and returns its Boolean result unchanged.
''' </summary>
Friend NotInheritable Class InsertParameterApplierA
    Friend Shared Function Apply(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildGeometry(doc)
    End Function
End Class
