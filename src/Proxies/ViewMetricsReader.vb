''' <summary>
''' Fills the six ByRef arguments with the viewport's frustum bounds and near and far distances. The
''' returned Boolean says whether GetFrustum succeeded.
''' </summary>
Friend NotInheritable Class ViewMetricsReader
    Friend Shared Function Read(viewport As Rhino.Display.RhinoViewport, ByRef left As Double, ByRef right As Double, ByRef bottom As Double, ByRef top As Double, ByRef nearDistance As Double, ByRef farDistance As Double) As Boolean
        Return viewport.GetFrustum(left, right, bottom, top, nearDistance, farDistance)
    End Function
End Class
