' Adds a plane surface to the document at height 5 and parallel to world XY, clears the new
' object's name, then redraws the views.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects
Partial Class Foot


    Public Sub CreateFootOutlineXY(ByVal doc As RhinoDoc)

        Dim z As Single
        Dim P1 As Point3d
        Dim P2 As Point3d
        Dim P3 As Point3d
        Dim pln As Plane
        Dim ps As PlaneSurface
        Dim guiID As Guid
        Dim att As ObjectAttributes

        z = 5.0F
        P1 = New Point3d(New Point3f(6 / Config.unInch, 6 / Config.unInch, z))
        P2 = New Point3d(New Point3f(7 / Config.unInch, 6 / Config.unInch, z))
        P3 = New Point3d(New Point3f(7 / Config.unInch, 7 / Config.unInch, z))
        ' P1 is the origin and P1→P2 runs along world X, so the plane stays horizontal at z = 5.
        pln = New Plane(P1, P2, P3)
        ' Extents are plane coordinates and are not scaled by unInch: X spans -4..4 and Y spans
        ' -1..4 around P1.
        ps = New PlaneSurface(pln, New Interval(-4, 4), New Interval(-1, 4))

        att = New ObjectAttributes
        guiID = doc.Objects.AddSurface(ps)
        att.Name = ""
        doc.Objects.ModifyAttributes(guiID, att, True)
        doc.Views.Redraw()

    End Sub


End Class
