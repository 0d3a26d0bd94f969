' Adds the geometry held by an Insert to a Rhino document and records the id of each new object in
' matching properties, so the objects can be found later. AddMorphedCurves works on the main
' curves, surfaces and MorphPlane. AddMorphedCurvesAlt repeats the same steps on the Alt-suffixed
' members and MorphPlaneAlt. Both read their import switches and attribute sets from
' MySources.Instance.DocumentSettings, so which groups get added depends on those settings when
' the method is called. A few ids are stored on MySources.Instance.Morph rather than on the
' Insert.
Partial Public Class Insert

    Friend Sub AddMorphedCurves(ByVal doc As Rhino.RhinoDoc, ByVal flag As Boolean)

        Dim da00 As DocumentSettings = MySources.Instance.DocumentSettings
        ' The settings' Plane is set to this insert's morph plane before any object is added.
        da00.Plane = Me.MorphPlane
        ' The part list is used only when back curves are imported and the list exists; in every
        ' other case the whole BacktoCurve is added instead.
        Dim dp00 As Boolean = da00.ImportBackCurve = True And Me.ToCurveList IsNot Nothing

        'Import backcurve
        If dp00 Then
            ' With three curves in ToCurveList, three objects are added and MaxBack is not
            ' assigned here; an empty list falls back to the single BacktoCurve.
            If Me.ToCurveList.Count > 0 Then
                For Each bcrv As Rhino.Geometry.NurbsCurve In Me.ToCurveList
                    ' Each pass overwrites MaxBackPart, so after the loop it holds the id of the
                    ' last curve in the list.
                    Me.MaxBackPart = doc.Objects.AddCurve(bcrv, da00.BackCurveAttributes)
                Next
            Else
                Me.MaxBack = doc.Objects.AddCurve(Me.BacktoCurve, da00.BackCurveAttributes)
            End If
        Else
            Me.MaxBack = doc.Objects.AddCurve(Me.BacktoCurve, da00.BackCurveAttributes)
        End If

        If MySources.Instance.Morph.BackContinueEdge IsNot Nothing Then
            ' The edge is converted to a NURBS curve before it is added, and its id is kept on the
            ' Morph object next to the edge itself.
            MySources.Instance.Morph.BackContinueEdgeId = doc.Objects.AddCurve(MySources.Instance.Morph.BackContinueEdge.ToNurbsCurve(), da00.EdgeAttributes)
        End If

        'Import Middle
        If da00.ImportBackCurve = True Then
            ' The middle curve depends on the same ImportBackCurve switch as the part list and is
            ' skipped when CMid is Nothing.
            If MySources.Instance.Morph.CMid IsNot Nothing Then
                MySources.Instance.Morph.CMidId = doc.Objects.AddCurve(MySources.Instance.Morph.CMid, da00.MiddleAttributes)
            End If
        End If

        'Import Back Surface
        If MySources.Instance.DocumentSettings.ImportSurfaces = True Then
            ' The back, front, top and bottom breps are added together under ImportSurfaces, all
            ' with the surface attributes.
            Me.MaxBackSrf = doc.Objects.AddBrep(Me.BacktoSurface, da00.SurfaceAttributes)
            Me.MaxFrontSrf = doc.Objects.AddBrep(Me.FronttoSurface, da00.SurfaceAttributes)
            Me.MaxTopSrf = doc.Objects.AddBrep(Me.TopToSurface, da00.SurfaceAttributes)
            Me.MaxBottomSrf = doc.Objects.AddBrep(Me.BottomToSurface, da00.SurfaceAttributes)
        End If

        'Import sides
        If MySources.Instance.DocumentSettings.ImportSides = True Then
            ' Under ImportSides the side breps and the three clip curves are added; the clip
            ' curves use CurveAttributes rather than the surface attributes.
            Me.MaxLeftSrf = doc.Objects.AddBrep(Me.LeftToSurface, da00.SurfaceAttributes)
            Me.MaxRightSrf = doc.Objects.AddBrep(Me.RightToSurface, da00.SurfaceAttributes)
            Me.EnvelopeSideClipCrv1Ob = doc.Objects.AddCurve(Me.EnvelopeSideClipCrv1, da00.CurveAttributes)
            Me.EnvelopeSideClipCrv2Ob = doc.Objects.AddCurve(Me.EnvelopeSideClipCrv2, da00.CurveAttributes)
            Me.EnvelopeFrontClipCurveOb = doc.Objects.AddCurve(Me.EnvelopeFrontClipCurve, da00.CurveAttributes)
            Dim hasAngle As Boolean = Me.HasAngle

            'Angle
            If hasAngle Then
                ' The two angle breps and the angle curve are added only when the insert reports
                ' an angle.
                Me.MaxAngleSrf = doc.Objects.AddBrep(Me.AngleToSurface, da00.SurfaceAttributes)
                Me.MaxAngleSrf2 = doc.Objects.AddBrep(Me.AngleToSurface2, da00.SurfaceAttributes)
                Me.AngleCurveOb = doc.Objects.AddCurve(Me.AngleCurve, da00.CurveAttributes)
            End If

            'Import offsets
            Me.UpperOffsetSrfOb = doc.Objects.AddBrep(Me.UpperOffsetSurface, da00.SurfaceAttributes)
            ' The offset breps, offset curves and nesting wire sit inside the ImportSides block,
            ' so turning sides off leaves them out too.
            Me.LowerOffsetSrfOb = doc.Objects.AddBrep(Me.LowerOffsetSurface, da00.SurfaceAttributes)
            Me.UpperOffsetCurveOb = doc.Objects.AddCurve(Me.UpperOffsetCurve, da00.CurveAttributes)
            Me.LowerOffsetCurveOb = doc.Objects.AddCurve(Me.LowerOffsetCurve, da00.CurveAttributes)
            Me.NestingWireOb = doc.Objects.AddCurve(Me.NestingWire, da00.CurveAttributes)
        End If

        'Import Top/Bottom Projection
        If MySources.Instance.DocumentSettings.ImportProjections = True Then
            ' The projections are surfaces, so AddSurface is used here rather than AddBrep.
            Me.EnvelopeProjectionBottomOb = doc.Objects.AddSurface(Me.EnvelopeProjectionBottom, da00.SurfaceAttributes)
            Me.EnvelopeProjectionTopOb = doc.Objects.AddSurface(Me.EnvelopeProjectionTop, da00.SurfaceAttributes)
        End If

    End Sub
    ''' <summary>
    ''' Mirrors AddMorphedCurves step for step but reads and writes the Alt-suffixed members, so a
    ''' change to one method usually needs the same change in the other.
    ''' </summary>
    Friend Sub AddMorphedCurvesAlt(ByVal doc As Rhino.RhinoDoc, ByVal flag As Boolean)

        Dim da00 As DocumentSettings = MySources.Instance.DocumentSettings
        da00.Plane = Me.MorphPlaneAlt
        Dim dp00 As Boolean = da00.ImportBackCurve = True And Me.ToCurveListAlt IsNot Nothing

        'Import backcurve
        If dp00 Then
            If Me.ToCurveListAlt.Count > 0 Then
                For Each bcrv As Rhino.Geometry.NurbsCurve In Me.ToCurveListAlt
                    ' As in the main method, MaxBackPartAlt ends up holding the id of the last
                    ' curve added.
                    Me.MaxBackPartAlt = doc.Objects.AddCurve(bcrv, da00.BackCurveAttributes)
                Next
            Else
                Me.MaxBackAlt = doc.Objects.AddCurve(Me.BacktoCurveAlt, da00.BackCurveAttributes)
            End If
        Else
            Me.MaxBackAlt = doc.Objects.AddCurve(Me.BacktoCurveAlt, da00.BackCurveAttributes)
        End If

        If MySources.Instance.Morph.BackContinueEdgeAlt IsNot Nothing Then
            ' The Alt edge id is stored on Morph apart from the main one, so both ids can exist at
            ' once.
            MySources.Instance.Morph.BackContinueEdgeAltId = doc.Objects.AddCurve(MySources.Instance.Morph.BackContinueEdgeAlt.ToNurbsCurve(), da00.EdgeAttributes)
        End If

        'Import Middle
        If da00.ImportBackCurve = True Then
            If MySources.Instance.Morph.CMidAlt IsNot Nothing Then
                MySources.Instance.Morph.CMidAltId = doc.Objects.AddCurve(MySources.Instance.Morph.CMidAlt, da00.MiddleAttributes)
            End If
        End If

        'Import Back Surface
        If MySources.Instance.DocumentSettings.ImportSurfaces = True Then
            Me.MaxBackSrfAlt = doc.Objects.AddBrep(Me.BacktoSurfaceAlt, da00.SurfaceAttributes)
            Me.MaxFrontSrfAlt = doc.Objects.AddBrep(Me.FronttoSurfaceAlt, da00.SurfaceAttributes)
            Me.MaxTopSrfAlt = doc.Objects.AddBrep(Me.TopToSurfaceAlt, da00.SurfaceAttributes)
            Me.MaxBottomSrfAlt = doc.Objects.AddBrep(Me.BottomToSurfaceAlt, da00.SurfaceAttributes)
        End If

        'Import sides
        If MySources.Instance.DocumentSettings.ImportSides = True Then
            Me.MaxLeftSrfAlt = doc.Objects.AddBrep(Me.LeftToSurfaceAlt, da00.SurfaceAttributes)
            Me.MaxRightSrfAlt = doc.Objects.AddBrep(Me.RightToSurfaceAlt, da00.SurfaceAttributes)
            Me.EnvelopeSideClipCrv1AltOb = doc.Objects.AddCurve(Me.EnvelopeSideClipCrv1Alt, da00.CurveAttributes)
            Me.EnvelopeSideClipCrv2AltOb = doc.Objects.AddCurve(Me.EnvelopeSideClipCrv2Alt, da00.CurveAttributes)
            Me.EnvelopeFrontClipCurveAltOb = doc.Objects.AddCurve(Me.EnvelopeFrontClipCurveAlt, da00.CurveAttributes)
            ' The angle check reads the same HasAngle as the main method, so both variants add or
            ' skip their angle geometry together.
            Dim hasAngle As Boolean = Me.HasAngle

            'Angle
            If hasAngle Then
                Me.MaxAngleSrfAlt = doc.Objects.AddBrep(Me.AngleToSurfaceAlt, da00.SurfaceAttributes)
                Me.MaxAngleSrf2Alt = doc.Objects.AddBrep(Me.AngleToSurface2Alt, da00.SurfaceAttributes)
                Me.AngleCurveAltOb = doc.Objects.AddCurve(Me.AngleCurveAlt, da00.CurveAttributes)
            End If

            'Import offsets
            Me.UpperOffsetSrfAltOb = doc.Objects.AddBrep(Me.UpperOffsetSurfaceAlt, da00.SurfaceAttributes)
            Me.LowerOffsetSrfAltOb = doc.Objects.AddBrep(Me.LowerOffsetSurfaceAlt, da00.SurfaceAttributes)
            Me.UpperOffsetCurveAltOb = doc.Objects.AddCurve(Me.UpperOffsetCurveAlt, da00.CurveAttributes)
            Me.LowerOffsetCurveAltOb = doc.Objects.AddCurve(Me.LowerOffsetCurveAlt, da00.CurveAttributes)
            Me.NestingWireAltOb = doc.Objects.AddCurve(Me.NestingWireAlt, da00.CurveAttributes)
        End If

        'Import Top/Bottom Projection
        If MySources.Instance.DocumentSettings.ImportProjections = True Then
            ' The projection ids go to the Alt-suffixed fields and leave the ids set by
            ' AddMorphedCurves unchanged.
            Me.EnvelopeProjectionBottomAltOb = doc.Objects.AddSurface(Me.EnvelopeProjectionBottomAlt, da00.SurfaceAttributes)
            Me.EnvelopeProjectionTopAltOb = doc.Objects.AddSurface(Me.EnvelopeProjectionTopAlt, da00.SurfaceAttributes)
        End If

    End Sub
End Class
