' Rhino command that cuts an elliptical hole through the foot brep at a point the user picks and
' replaces the foot object in the document. After the last checks, it records information into the
' document, maximizes a view and sets its camera. It then prompts for a center point and two radii
' whose default is the scale value times a table factor. The ellipse is extruded and capped into a
' closed cutter, and the foot brep's orientation is checked near a reference point both before and
' after the boolean difference. The result is stored as the foot's hole brep, and the foot's brep
' is added again with the last object's attributes. Redraw is turned back on before every return
' that follows its first disabling.
Imports System.Text
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.UI


Namespace BrariRex
<System.Runtime.InteropServices.Guid("da4c34bd-049f-4d18-b641-66548915c73d")> _
Public Class CreateThongHole
    Inherits Command

    Private Shared _instance As CreateThongHole
    Public Sub New()
        _instance = Me
    End Sub

    '''<summary>The only instance of the CreateThongHole command.</summary>
    Public Shared ReadOnly Property Instance() As CreateThongHole
        Get
            Return _instance
        End Get
    End Property


    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.GetString(30132)
        End Get
    End Property


    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Rhino.Commands.Result
        Dim CenterPoint As Point3d
        Dim Par1, Par2 As Double
        Dim Par3, Par4 As Double

        If If(SingletonHolder471.HasActiveLast(SingletonHolder455.GetInstance()), 1, 0) = IntTable.GetInt(0) Then
            SingletonHolder472.CheckDisplay(SingletonHolder455.GetInstance())
            Return CType(IntTable.GetInt(1), Result)
        End If

        ' Both conditions are evaluated because And does not short-circuit. When the string
        ' property and the validity check both match the table value, the command reports Success
        ' without changing anything.
        If SingletonHolder574.StringProperties(SingletonHolder573.GetDocumentData(SingletonHolder455.GetInstance()), StringTable.GetString(30084), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) And If(ObjectTypeChecks.IsLastValid(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetInstance())), 1, 0) = IntTable.GetInt(0) Then
            Return Result.Success
        End If

        SingletonHolder473.UpdateMeshDisplay(SingletonHolder455.GetInstance(), IntTable.GetInt(0) <> 0)
        SingletonHolder475.UpdateSurfaceDisplay(SingletonHolder474.GetDisplayControl(SingletonHolder455.GetInstance().m_UserControl), IntTable.GetInt(2) <> 0)

        If SingletonHolder477.IsEndPointMissing(SingletonHolder476.GetLastObject(SingletonHolder455.GetInstance())) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(30203), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
            Return CType(IntTable.GetInt(1), Result)
        End If

        ' Document information and last set properties are refreshed before any view changes.
        SingletonHolder529.AddInformationIntoRhinoDoc(SingletonHolder455.GetInstance(), doc)
        SingletonHolder530.GetLastSetProperties(SingletonHolder455.GetInstance())

        ' The stored view is made active and maximized, annotated with a table string and its
        ' viewport name, then activated and maximized again in this document.
        SingletonHolder533.SetActiveView(SingletonHolder531.GetViews(doc), SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
        SingletonHolder534.SetHideAlert(SingletonHolder455.GetInstance(), IntTable.GetInt(0) <> 0)

        ViewportBinder.SetMaximized(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(ActiveDocumentSource.GetActiveDoc())), IntTable.GetInt(2) <> 0)
        ViewAnnotator.Annotate(DocumentReader.Read(doc), StringTable.GetString(30006), ViewportTools.GetViewportName(SingletonHolder532.GetView(SingletonHolder455.GetInstance())))

        SingletonHolder533.SetActiveView(SingletonHolder531.GetViews(doc), SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
        ViewportBinder.SetMaximized(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc)), IntTable.GetInt(2) <> 0)

        Dim ViewPort As Display.RhinoViewport = ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
        Dim view0 As Display.RhinoView
        Dim RadiusA, RadiusB As Double
        Dim Rads As Ellipse
        Dim Icu As Surface
        Dim Def As Brep
        Dim CenterPoint2 As Point3d
        Dim Int2 As Brep

        Dim BasePlane As Plane = PlaneFactory2.GetWorldXY()
        Dim CameraTarget As Point3d = PointFactory2.GetOrigin(BasePlane)
        Dim CameraDirection As New Vector3d(IntTable.GetDouble(9), IntTable.GetDouble(13), IntTable.GetDouble(13))
        BasePlane = PlaneFactory2.GetWorldXY()
        ' The view is set to the plan view of the plane through the world origin spanned by
        ' CameraDirection and the world Y axis.
        ViewportConfigurator.SetCamera(ViewPort, CameraTarget, CameraDirection, NormalCalc.GetNormal(BasePlane), IntTable.GetInt(2) <> 0)
        ' After the camera change the active viewport is refreshed, and when the visibility check
        ' matches the table value the viewport is committed and the view redrawn.
        ViewportRefresher.Refresh(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))))

        view0 = ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))
        If view0 IsNot Nothing AndAlso If(ViewportVisibility.IsVisible(ViewHandleResolver.GetViewport(view0)), 1, 0) = IntTable.GetInt(0) Then
            ViewportCommit.Commit(ViewHandleResolver.GetViewport(view0), IntTable.GetInt(2) <> 0)
            ViewRedraw.Redraw(view0)
        End If

        ' Object snap modes are replaced with the table value before the point is picked.
        OsnapSettings.SetOsnapModes(CType(IntTable.GetInt(0), ApplicationSettings.OsnapModes))

        ' Redraw is enabled so the user sees the view while picking; any result other than Success
        ' cancels with redraw still on.
        DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)

        'Pick Center Hole
        If CommandPrompt.GetPoint(StringTable.GetString(29954), IntTable.GetInt(0) <> 0, CenterPoint) <> Result.Success Then
            Return Result.Cancel
        End If

        ' Redraw is turned off again during the radius prompts and the geometry work.
        DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(0) <> 0)

        'Radius
        RadiusA = ScaleCalculator.GetValue(SingletonHolder479.GetScaleSettings(SingletonHolder455.GetInstance())) * IntTable.GetDouble(33)
        If SingletonHolder459.GetNumber(StringTable.GetString(29975), IntTable.GetInt(2) <> 0, RadiusA) = Result.Cancel Then
            DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
            Return Result.Cancel
        End If
        RadiusB = ScaleCalculator.GetValue(SingletonHolder479.GetScaleSettings(SingletonHolder455.GetInstance())) * IntTable.GetDouble(33)
        If SingletonHolder459.GetNumber(StringTable.GetString(30079), IntTable.GetInt(2) <> 0, RadiusB) = Result.Cancel Then
            DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
            Return Result.Cancel
        End If

        ' RadiusA lies along the X axis of the plane through the picked point, and RadiusB along
        ' its Y axis.
        Rads = New Ellipse(New Plane(CenterPoint, NullVectorSource.GetVector()), RadiusA, RadiusB)
        ' The ellipse is extruded along Z and shifted in Z so that the tube spans the foot at the
        ' picked point.
        Icu = SurfaceExtruder.CreateExtrusion(EllipseConverter.ToNurbsCurve(Rads), New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(118)))
        SurfaceSetter.Translate(Icu, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(19)))

        ' Capping the planar ends makes the tube a closed solid for the boolean difference.
        Def = PlanarCapper.CapPlanarHoles(BrepSelector2.ToBrep(Icu), IntTable.GetDouble(16))


        ' The reference point is the scale setting divided by a table factor, placed on the X axis
        ' and moved to the closest point on the foot brep.
        CenterPoint2 = New Point3d(ScaleCalculator.GetValue(SingletonHolder479.GetScaleSettings(SingletonHolder455.GetInstance())) / IntTable.GetDouble(56), IntTable.GetDouble(13), IntTable.GetDouble(13))
        CenterPoint2 = PlanePointMapper.PointAt(FootPlaneReader.GetPlane(SingletonHolder457.GetFoot(SingletonHolder455.GetInstance())), CenterPoint2)

        Dim Lin As Line

        ' For each foot face, the closest point to the reference point is found. If it lies closer
        ' than the table distance and the face normal makes more than the threshold angle with the
        ' NullVectorSource vector, the whole foot brep is flipped.
        For Each crv As BrepFace In FaceListReader.GetFaces(ObjectKeyFinder.GetBrep(SingletonHolder457.GetFoot(SingletonHolder455.GetInstance())))
            SurfaceClosestPointSetter.ClosestPoint(crv, CenterPoint2, Par1, Par2)

            'Find the New Middle Point
            Dim B As Point3d
            B = SurfacePointEvaluator.PointAt(crv, Par1, Par2)

            Lin = New Line(CenterPoint2, B)

            If LineLengthCalculator.GetLength(Lin) < IntTable.GetDouble(14) Then
                Dim SE As Vector3d
                SE = VectorOps.NormalAt(crv, Par1, Par2)
                If VectorAngleCalculator.GetAngle(SE, NullVectorSource.GetVector()) > IntTable.GetDouble(13) Then
                    BrepFlipper.Flip(ObjectKeyFinder.GetBrep(SingletonHolder457.GetFoot(SingletonHolder455.GetInstance())))
                End If
            End If

        Next

        ' Only the first brep from the difference is kept; an empty result ends the command.
        Dim Diffs As Brep() = BrepDifferencer.CreateBooleanDifference(ObjectKeyFinder.GetBrep(SingletonHolder457.GetFoot(SingletonHolder455.GetInstance())), Def, IntTable.GetDouble(16))
        If Diffs Is Nothing OrElse Diffs.Length = 0 Then
            DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
            Return Result.Failure
        End If
        Int2 = Diffs(IntTable.GetInt(0))

        ' The reference point is recomputed with the same formula from the foot plane before the
        ' result brep is checked.
        CenterPoint2 = New Point3d(ScaleCalculator.GetValue(SingletonHolder479.GetScaleSettings(SingletonHolder455.GetInstance())) / IntTable.GetDouble(56), IntTable.GetDouble(13), IntTable.GetDouble(13))
        CenterPoint2 = PlanePointMapper.PointAt(FootPlaneReader.GetPlane(SingletonHolder457.GetFoot(SingletonHolder455.GetInstance())), CenterPoint2)

        ' The same distance and normal test is applied to the faces of the difference result,
        ' flipping Int2 when it holds.
        For Each crv3 As BrepFace In FaceListReader.GetFaces(Int2)
            SurfaceClosestPointSetter.ClosestPoint(crv3, CenterPoint2, Par3, Par4)

            'Find the New Middle Point
            Dim B As Point3d = SurfacePointEvaluator.PointAt(crv3, Par3, Par4)

            Lin = New Line(CenterPoint2, B)

            If LineLengthCalculator.GetLength(Lin) < IntTable.GetDouble(14) Then
                'Find the New Normal Vector
                Dim vec0 As Vector3d = VectorOps.NormalAt(crv3, Par3, Par4)
                If VectorAngleCalculator.GetAngle(vec0, NullVectorSource.GetVector()) > IntTable.GetDouble(13) Then
                    BrepFlipper.Flip(Int2)
                End If
            End If

        Next

        ' The existing foot object is updated by its id before the hole brep is assigned.
        ObjectAddOperator.Update(DocumentAccess2.GetObjects(doc), LayerFinder.GetObjectId(SingletonHolder457.GetFoot(SingletonHolder455.GetInstance())), IntTable.GetInt(2) <> 0)
        FootHoleSetter.SetHoleBrep(SingletonHolder457.GetFoot(SingletonHolder455.GetInstance()), Int2)

        ' The foot's brep is added with the attributes of the last object, and the new object id
        ' is stored back on the foot.
        ObjectReplacer.SetObjectId(SingletonHolder457.GetFoot(SingletonHolder455.GetInstance()), MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), ObjectKeyFinder.GetBrep(SingletonHolder457.GetFoot(SingletonHolder455.GetInstance())), CType(AttributeBuilder.GetAttributes(SingletonHolder476.GetLastObject(SingletonHolder455.GetInstance())), DocObjects.ObjectAttributes)))


        view0 = ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))

        ' When the viewport check matches the table value, the viewport is marked with a table
        ' amount.
        If view0 IsNot Nothing AndAlso If(ViewportChecker.IsChecked(ViewHandleResolver.GetViewport(view0)), 1, 0) = IntTable.GetInt(0) Then
            ViewportMarker.Mark(ViewHandleResolver.GetViewport(view0), IntTable.GetInt(2) <> 0, IntTable.GetDouble(64))
        End If

        ' Redraw is turned back on and the views are redrawn before the command returns its
        ' table-derived result.
        DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)

        SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))

        Return CType(IntTable.GetInt(0), Result)
    End Function

End Class
End Namespace
