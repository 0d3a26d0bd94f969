''' <summary>
''' Runs the Last's BuildPrimaryGeometry on the given document and returns the result as Object.
''' </summary>
Friend NotInheritable Class MeasurementApplierA
    Friend Shared Function Apply(o As Last, doc As Rhino.RhinoDoc) As Object
        Return o.BuildPrimaryGeometry(doc)
    End Function
End Class
