''' <summary>
''' Evaluates the surface at (u, v) with first derivatives, returning the U and V tangents and the
''' unit normal through the ByRef arguments.
''' </summary>
Friend NotInheritable Class SurfaceFrameEvaluator
    Friend Shared Function Evaluate(surface As Rhino.Geometry.Surface, u As Double, v As Double, ByRef derivativeU As Rhino.Geometry.Vector3d, ByRef derivativeV As Rhino.Geometry.Vector3d, ByRef normal As Rhino.Geometry.Vector3d) As Boolean
        Dim point As Rhino.Geometry.Point3d
        Dim derivatives As Rhino.Geometry.Vector3d() = Nothing
        ' On failure all three outputs are left unchanged, so callers must check the result before
        ' using them.
        If Not surface.Evaluate(u, v, 1, point, derivatives) Then Return False
        derivativeU = derivatives(0)
        derivativeV = derivatives(1)
        ' The normal comes from NormalAt, not from crossing the two derivatives.
        normal = surface.NormalAt(u, v)
        Return True
    End Function
End Class
