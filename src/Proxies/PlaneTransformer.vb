''' <summary>
''' Applies a Transform to a Plane in place and returns whether it succeeded; all three members are
''' identical. ByRef matters here: Plane is a structure, so ByVal would transform only a discarded
''' copy.
''' </summary>
Friend NotInheritable Class PlaneTransformer
    Friend Shared Function Transform(ByRef plane As Rhino.Geometry.Plane, xform As Rhino.Geometry.Transform) As Boolean
        Return plane.Transform(xform)
    End Function
    Friend Shared Function Apply(ByRef plane As Rhino.Geometry.Plane, xform As Rhino.Geometry.Transform) As Boolean
        Return plane.Transform(xform)
    End Function
    Friend Shared Function wdi(ByRef plane As Rhino.Geometry.Plane, xform As Rhino.Geometry.Transform) As Boolean
        Return plane.Transform(xform)
    End Function
End Class
