' Stand-in for the CAD host's API (RhinoCommon), Rhino.Input.Custom: GetTransform and the GetPoint members it uses; the point comes from the input script.
Imports Rhino.Display
Imports Rhino.Geometry

Namespace Rhino.Input.Custom

    Public Partial Class GetPoint
        Public Event DynamicDraw As EventHandler(Of GetPointDrawEventArgs)

        Public Sub SetBasePoint(basePoint As Point3d, showDistanceInStatusBar As Boolean)
        End Sub
    End Class

    Public Class GetPointDrawEventArgs
        Inherits EventArgs
        Public ReadOnly Property Viewport As RhinoViewport
        Public ReadOnly Property CurrentPoint As Point3d
    End Class

    Public MustInherit Class GetTransform
        Inherits GetPoint

        Public Property Transform As Transform = Transform.Identity

        Public MustOverride Function CalculateTransform(viewport As RhinoViewport, point As Point3d) As Transform

        Public Function GetXform() As GetResult
            Dim r As GetResult = [Get]()
            If r = GetResult.Point Then Transform = CalculateTransform(Nothing, Point())
            Return r
        End Function
    End Class

End Namespace
