' Stand-in for RhinoCommon (Rhino.Geometry): members the solid operations call.
Namespace Rhino.Geometry

    Partial Public Structure Vector3f
        Public Shared Operator *(t As Single, v As Vector3f) As Vector3f
            Return New Vector3f(t * v.X, t * v.Y, t * v.Z)
        End Operator
    End Structure

End Namespace
