''' <summary>
''' wjy and Create are interchangeable. Each passes the curves, the start and end points, the loft
''' type and the closed flag unchanged to Brep.CreateFromLoft, and returns the Brep array it
''' produces. The curves are lofted in the order the sequence gives them.
''' </summary>
Friend NotInheritable Class LoftBuilder
    Friend Shared Function wjy(curves As IEnumerable(Of Rhino.Geometry.Curve), start As Rhino.Geometry.Point3d, [end] As Rhino.Geometry.Point3d, loftType As Rhino.Geometry.LoftType, closed As Boolean) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateFromLoft(curves, start, [end], loftType, closed)
    End Function
    Friend Shared Function Create(curves As IEnumerable(Of Rhino.Geometry.Curve), start As Rhino.Geometry.Point3d, [end] As Rhino.Geometry.Point3d, loftType As Rhino.Geometry.LoftType, closed As Boolean) As Rhino.Geometry.Brep()
        Return Rhino.Geometry.Brep.CreateFromLoft(curves, start, [end], loftType, closed)
    End Function
End Class
