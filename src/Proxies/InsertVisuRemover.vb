''' <summary>
''' Returns the Boolean from Insert.BuildAlternateGeometry, the same call InsertParameterApplierB
''' makes.
''' </summary>
Friend NotInheritable Class InsertVisuRemover
    Friend Shared Function DeleteInsertVisu(o As Insert, doc As Rhino.RhinoDoc) As Boolean
        Return o.BuildAlternateGeometry(doc)
    End Function
End Class
