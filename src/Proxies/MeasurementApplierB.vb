''' <summary>
''' Runs the Last's BuildSecondaryGeometry on the document and returns its Object result.
''' </summary>
Friend NotInheritable Class MeasurementApplierB
    Friend Shared Function Apply(o As Last, doc As Rhino.RhinoDoc) As Object
        Return o.BuildSecondaryGeometry(doc)
    End Function
End Class
