''' <summary>
''' Calls BuildSecondaryGeometry on the Bottom with the given document and returns its Boolean.
''' </summary>
Friend NotInheritable Class ShapeParameterApplierB
    Friend Shared Function Apply(o As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildSecondaryGeometry(doc)
    End Function
End Class
