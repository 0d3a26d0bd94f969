' Stand-in of the host's API (RhinoCommon): the viewport members the edit-curve
' command calls (construction plane, zoom to a screen window) and the animated restore of a named view (restored at once: nothing is animated here).
Imports System.Drawing
Imports Rhino.Geometry

Namespace Rhino.Display
    Public Partial Class RhinoViewport
        Private _constructionPlane As Plane = Plane.WorldXY

        Public Sub SetConstructionPlane(plane As Plane)
            _constructionPlane = plane
        End Sub

        Public Function ConstructionPlane() As Plane
            Return _constructionPlane
        End Function

        ''' <summary>No screen is drawn here, so the camera stays; a window with no area is refused.</summary>
        Public Function ZoomWindow(rect As Rectangle) As Boolean
            Return rect.Width > 0 AndAlso rect.Height > 0
        End Function
    End Class
End Namespace

Namespace Rhino.DocObjects.Tables
    Partial Public Class NamedViewTable
        Public Function RestoreAnimated(index As Integer, view As Display.RhinoView, backgroundAnimation As Boolean) As Boolean
            Return Restore(index, view, backgroundAnimation)
        End Function
    End Class
End Namespace
