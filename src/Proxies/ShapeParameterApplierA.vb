''' <summary>
''' Calls BuildPrimaryGeometry on the Bottom with the given document and returns its Boolean.
''' </summary>
Friend NotInheritable Class ShapeParameterApplierA
    Friend Shared Function Apply(o As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildPrimaryGeometry(doc)
    End Function
End Class
