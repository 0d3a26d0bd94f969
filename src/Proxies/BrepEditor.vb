''' <summary>
''' Applies a transform matrix in place to any geometry through GeometryBase.Transform, so
''' ApplyTransform, Apply and Transform are interchangeable. The returned Boolean is the library's
''' success flag. The geometry passed in is itself changed rather than a copy being made.
''' </summary>
Friend NotInheritable Class BrepEditor
    Friend Shared Function ApplyTransform(geometry As Rhino.Geometry.GeometryBase, xform As Rhino.Geometry.Transform) As Boolean
        Return geometry.Transform(xform)
    End Function
    Friend Shared Function Apply(geometry As Rhino.Geometry.GeometryBase, xform As Rhino.Geometry.Transform) As Boolean
        Return geometry.Transform(xform)
    End Function
    Friend Shared Function Transform(geometry As Rhino.Geometry.GeometryBase, xform As Rhino.Geometry.Transform) As Boolean
        Return geometry.Transform(xform)
    End Function
End Class
