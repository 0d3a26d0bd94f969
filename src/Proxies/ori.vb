''' <summary>
''' Passes the document, line and plane unchanged to BrepOperations.IntersectLinePlaneInDocument and
''' returns its Point3d.
''' </summary>
Friend NotInheritable Class ori
    Friend Shared Function ayej(doc As Rhino.RhinoDoc, line As Rhino.Geometry.Line, plane As Rhino.Geometry.Plane) As Rhino.Geometry.Point3d
        Return BrepOperations.IntersectLinePlaneInDocument(doc, line, plane)
    End Function
End Class
