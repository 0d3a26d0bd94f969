' Stand-in for RhinoCommon's clipping plane surface, which the document's AddClippingPlane makes (geometry: see Geometry/).
Namespace Rhino.Geometry

    Partial Public Class ClippingPlaneSurface
        Inherits PlaneSurface
        Friend Sub New(plane As Plane, uMagnitude As Double, vMagnitude As Double)
            MyBase.New(plane, New Interval(-uMagnitude, uMagnitude), New Interval(-vMagnitude, vMagnitude))
        End Sub
    End Class

End Namespace
