' Brings a scanned mesh into the document, puts it into a standard pose and records reference
' points on it for the Foot instance. Import3DFootModel runs as one long pass: it changes layer
' visibility, sends an import request, takes the newest document object as the scan, then moves,
' optionally offsets, scales, aligns and tilts it before collecting points by picking or by
' vertical and horizontal probe lines. Every transform is applied both to the document object and
' to the mesh held through the InstanceHolder accessors, and the tracked points are carried along
' with it. RestoreLayerVisibility resets the layers on the early returns that call it.
Partial Public Class Foot
    ''' <summary>
    ''' Returns the DataTables.GetInt(2) flag on the normal path, the GetInt(0) flag when a slice
    ''' yields no outline or a required point request gives the default point, and a literal False
    ''' when the Y-order check of the two main points fails. FileName is only placed inside the
    ''' import text; doc supplies the views and the object table, although a few view calls read
    ''' ActiveDocumentSource.GetActiveDoc() instead.
    ''' </summary>
    Public Function Import3DFootModel(ByVal doc As Rhino.RhinoDoc, ByVal FileName As String) As Boolean
        Dim sectionCurveId As System.Guid
        Dim heelPointMissing As Boolean
        Dim firstPoint As Rhino.Geometry.Point3d
        Dim secondPoint As Rhino.Geometry.Point3d
        Dim thirdPoint As Rhino.Geometry.Point3d
        Dim fourthMarkerId As System.Guid
        Dim uParameter As Double
        Dim vParameter As Double
        ' Stays Nothing unless some vertex of a new mesh piece lies closer to the third point than
        ' the starting distance GetDouble(17).
        Dim closestObject As Rhino.DocObjects.RhinoObject = Nothing
        Dim markerIdC As System.Guid
        Dim markerIdD As System.Guid
        ' Takes the VB default for Double and is never reset, so each later sweep round compares
        ' outline vertices against the farthest distance found in all earlier rounds and replaces
        ' the stored point only when a vertex is strictly farther.
        Dim maxDistance As Double
        Dim pickedPoint As Rhino.Geometry.Point3d
        Dim sideSectionId As System.Guid
        ' Keeps its default Line value when no slice plane in the width sweep crosses the outline,
        ' and the cross-line step below then starts from that default.
        Dim narrowestLine As Rhino.Geometry.Line
        Dim pointValue As Rhino.Geometry.Point3d

        ' Set-up runs before any document change: initialise, begin the command, make the view
        ' from SingletonHolder532 active, then maximize the active view with the GetInt(2) flag.
        SingletonHolder31.Initialize()
        CommandStarter.Begin(SingletonHolder455.GetInstance())
        SingletonHolder533.SetActiveView(SingletonHolder531.GetViews(doc), SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
        ViewportBinder.SetMaximized(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc)), DataTables.GetInt(2) <> 0)

        'Layers
        FlagSetter.SetVisible(LayerNameMapperD.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.CommitChanges(LayerNameMapperD.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(SurfaceSelector2.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.CommitChanges(SurfaceSelector2.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(SolidSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.CommitChanges(SolidSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(TextSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.CommitChanges(TextSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(PointSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.CommitChanges(PointSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(LayerAccessorA.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.CommitChanges(LayerAccessorB.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(LayerAccessorC.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
        ObjectSetter.CommitChanges(LayerAccessorD.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))

        ' Settings are read once into this local for the option flags, while layer and attribute
        ' calls further down still fetch them again through SingletonHolder476.
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' InstanceHolder170 and InstanceHolder171 get the GetDouble(13) value before the import;
        ' the reset branch further down writes the same value into them together with
        ' InstanceHolder167 and InstanceHolder168.
        InstanceHolder170.SetValue(Me, DataTables.GetDouble(13))
        InstanceHolder171.SetValue(Me, DataTables.GetDouble(13))
        ' The same case-sensitivity flag and name comparison come back twice at the end: with this
        ' equality test to choose the closing message, and with the opposite test to decide
        ' whether the reference copies are written.
        If SingletonHolder574.Compare(DocumentSettingsReader.GetName(settings), StringTable.GetString(37942), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then CommandPrompt2.Show(StringTable.GetString(37989), DataTables.GetInt(0) <> 0)

        'Import the Scan
        CommandPrompt2.Show(TextFormatter2.Concat(StringTable.GetString(37958), FileName, StringTable.GetString(37819)), DataTables.GetInt(2) <> 0)
        ' An extra request is sent only when the InstanceHolder193 setting is set; it carries the
        ' InstanceHolder194 integer formatted as text between two table strings.
        If InstanceHolder193.GetValue(settings) Then CommandPrompt2.Show(TextFormatter2.Concat(StringTable.GetString(37839), IntFormatter.Format(InstanceHolder194.GetValue(settings)), StringTable.GetString(37675)), DataTables.GetInt(2) <> 0)
        ' The scan id comes from the most recent object only. Nothing checks its type, so the
        ' TryCast below yields Nothing when that object is not a mesh.
        InstanceHolder195.SetValue(Me, ObjectIdGetter.GetId(DocumentObjectLookup.GetMostRecent(DocumentAccess2.GetObjects(doc))))
        ' The id is stored through InstanceHolder195 and read back through InstanceHolder196, and
        ' the mesh is stored through InstanceHolder197 and read through InstanceHolder198; the
        ' whole method follows this pairing.
        InstanceHolder197.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me))), Rhino.Geometry.Mesh))

        'Update the Attributes
        Dim attributes As Object = AttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))
        ' A late-bound CallByName sets the property named by table string 37635 to the value in
        ' string 37636. The same two lines come back each time the scan is re-added, so every new
        ' copy of the scan gets this property as well.
        CallByName(attributes, StringTable.GetString(37635), CallType.Let, StringTable.GetString(37636))
        DocumentObjects.ModifyAttributes(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DirectCast(attributes, Rhino.DocObjects.ObjectAttributes), DataTables.GetInt(2) <> 0)

        ' Only a result of -1 from the orientation query triggers the message and a second read of
        ' the mesh from the document object; other results leave the held mesh as it is.
        If MeshOrientation.GetSolidOrientation(InstanceHolder198.GetValue(Me)) = -1 Then
            CommandPrompt2.Show(StringTable.GetString(37744), DataTables.GetInt(0) <> 0)
            InstanceHolder197.SetValue(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me))), Rhino.Geometry.Mesh))
        End If

        Dim boxMin As Rhino.Geometry.Point3d
        Dim moveToOrigin As Rhino.Geometry.Transform
        Dim view As Rhino.Display.RhinoView
        Dim markerAttributes As Rhino.DocObjects.ObjectAttributes
        Dim hasExtraPoint As Boolean
        Dim sectionPolyline As Rhino.Geometry.Polyline
        Dim stepVector As Rhino.Geometry.Vector3d
        Dim workMesh As Rhino.Geometry.Mesh
        Dim meshAttributes As Object
        Dim meshLength As Double
        Dim xDirection As Rhino.Geometry.Vector3d
        Dim maxX As Double
        Dim namedViewIndex As Integer
        Dim reorient As Rhino.Geometry.Transform

        ' The optional reorientation maps the plane from CurveOptionFactory onto world XY. As with
        ' every later transform, ObjectTransformer returns a new id that replaces the stored one,
        ' and BrepEditor applies the same transform to the held mesh so that both copies stay in
        ' step.
        If InstanceHolder199.GetValue(settings) Then
            reorient = PlaneTransformFactory.PlaneToPlane(CurveOptionFactory.GetPlane(), PlaneFactory2.GetWorldXY())
            InstanceHolder195.SetValue(Me, ObjectTransformer.Transform(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), reorient, DataTables.GetInt(2) <> 0))
            BrepEditor.Transform(InstanceHolder198.GetValue(Me), reorient)
        End If

        'Move the Scan to the Origin
        Dim box As Rhino.Geometry.BoundingBox = BoundingBoxFactory.Create(InstanceHolder198.GetValue(Me), DataTables.GetInt(2) <> 0)
        boxMin = BoundingBoxMin.GetMin(box)
        moveToOrigin = TransformFactory.Translation(CurveFactory2.Subtract(OriginProvider.GetOrigin(), boxMin))
        BrepEditor.Transform(InstanceHolder198.GetValue(Me), moveToOrigin)
        InstanceHolder195.SetValue(Me, ObjectTransformer.Transform(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), moveToOrigin, DataTables.GetInt(2) <> 0))

        Dim scaling As Rhino.Geometry.Transform
        ' Scaling only happens when the InstanceHolder200 setting equals GetDouble(27), and its
        ' factor comes from InstanceHolder201. The scale centre is the same point the box minimum
        ' was just moved to, so the minimum stays fixed. With factor 2 and centre (0, 0, 0), a
        ' vertex at (10, 4, 3) goes to (20, 8, 6).
        If InstanceHolder200.GetValue(settings) = DataTables.GetDouble(27) Then
            scaling = ScaleTransformFactory.Scale(OriginProvider.GetOrigin(), InstanceHolder201.GetValue(settings))
            InstanceHolder195.SetValue(Me, ObjectTransformer.Transform(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), scaling, DataTables.GetInt(2) <> 0))
            BrepEditor.Transform(InstanceHolder198.GetValue(Me), scaling)
        End If

        ' Zoom and redraw are skipped when there is no active view.
        view = ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))
        If view IsNot Nothing Then
            ViewportRefresher.ZoomExtents(ViewHandleResolver.GetViewport(view))
            ViewRedraw.Redraw(view)
        End If

        ' In the offset branch, the document copy is removed first and the X extent of the
        ' bounding box is measured before and after offsetting by the InstanceHolder114 amount. If
        ' the scan grew, for example from 250 to 254, a second offset with the opposite sign,
        ' scaled by GetDouble(1), is applied to the already offset mesh.
        If InstanceHolder113.GetValue(settings) Then
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DataTables.GetInt(2) <> 0)
            Dim boxBefore As Rhino.Geometry.BoundingBox = BoundingBoxFactory.Create(InstanceHolder198.GetValue(Me), DataTables.GetInt(2) <> 0)
            Dim boxBeforeMaxX As Double = PointXReader2.GetX(BoundingBoxCurveReader.GetMax(boxBefore))
            Dim widthBefore As Double = boxBeforeMaxX - PointXReader2.GetX(BoundingBoxMin.GetMin(boxBefore))
            InstanceHolder197.SetValue(Me, MeshOffsetter.Offset(InstanceHolder198.GetValue(Me), InstanceHolder114.GetValue(settings)))
            Dim boxAfter As Rhino.Geometry.BoundingBox = BoundingBoxFactory.Create(InstanceHolder198.GetValue(Me), DataTables.GetInt(2) <> 0)
            Dim boxAfterMaxX As Double = PointXReader2.GetX(BoundingBoxCurveReader.GetMax(boxAfter))
            Dim widthAfter As Double = boxAfterMaxX - PointXReader2.GetX(BoundingBoxMin.GetMin(boxAfter))
            If widthAfter > widthBefore Then InstanceHolder197.SetValue(Me, MeshOffsetter.Offset(InstanceHolder198.GetValue(Me), -InstanceHolder114.GetValue(settings) * DataTables.GetDouble(1)))
            ' The shrink-wrap step through InstanceHolder202 receives default
            ' ShrinkWrapParameters. The result is added back with fresh attributes, and the id of
            ' that new object becomes the stored scan id.
            Dim shrinkWrap As New Rhino.Geometry.ShrinkWrapParameters()
            InstanceHolder197.SetValue(Me, InstanceHolder202.GetValue(InstanceHolder198.GetValue(Me), shrinkWrap))
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DataTables.GetInt(2) <> 0)
            attributes = AttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))
            CallByName(attributes, StringTable.GetString(37635), CallType.Let, StringTable.GetString(37636))
            InstanceHolder195.SetValue(Me, MeshAttributeAdder.AddMesh(DocumentAccess2.GetObjects(doc), InstanceHolder198.GetValue(Me), DirectCast(attributes, Rhino.DocObjects.ObjectAttributes)))
        End If

        ' The Then branch is empty. Only when InstanceHolder203 differs from GetDouble(21) are the
        ' four holders reset; when it matches, the values are kept, and the tilt steps further
        ' down that read InstanceHolder189 also run only when it matches.
        If InstanceHolder203.GetValue(settings) = DataTables.GetDouble(21) Then
        Else
            InstanceHolder167.SetValue(Me, DataTables.GetDouble(13))
            InstanceHolder168.SetValue(Me, DataTables.GetDouble(13))
            InstanceHolder170.SetValue(Me, DataTables.GetDouble(13))
            InstanceHolder171.SetValue(Me, DataTables.GetDouble(13))
        End If
        ' This holder is written on every run, whatever the branch above chose.
        InstanceHolder169.SetValue(Me, DataTables.GetDouble(118))

        'Attributes of the Picked Points
        markerAttributes = New Rhino.DocObjects.ObjectAttributes()
        ColorSourceSetter.SetColorSource(markerAttributes, CType(DataTables.GetInt(2), Rhino.DocObjects.ObjectColorSource))
        ObjectColorSetter.SetColor(markerAttributes, MarkerColorProvider.GetColor())
        ' The GetInt(0) flag is the starting value. Only the fourth-point loop changes it, and
        ' afterwards it decides both how the heel point is built and whether the later
        ' fourth-point request is shown.
        hasExtraPoint = DataTables.GetInt(0) <> 0

        Dim firstMarkerId As System.Guid
        Dim accepted As Boolean
        Dim secondMarkerId As System.Guid
        Dim thirdMarkerId As System.Guid
        Dim baseLine As Rhino.Geometry.Line
        Dim baseLinePoint As Rhino.Geometry.Point3d
        Dim alignPlane As Rhino.Geometry.Plane
        Dim alignTransform As Rhino.Geometry.Transform
        Dim framePlane As Rhino.Geometry.Plane

        'Align the Scan by Picked Points
        If AlignmentOptions.IsEnabled(settings) Or If(InstanceHolder204.GetValue(settings), 1, 0) = DataTables.GetInt(0) Then
            CommandPrompt2.Show(StringTable.GetString(37714), DataTables.GetInt(0) <> 0)
            SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
            ' Each pick loop has no limit. The pick on the scan object goes into firstPoint, a
            ' marker is added there, and the user is asked to confirm with a default from
            ' GetInt(2). When the answer differs from GetInt(0), the loop ends and the marker
            ' stays until the cleanup below; otherwise the marker is deleted and the user picks
            ' again.
            Do
                ObjectPicker2.PickPoint(doc, InstanceHolder196.GetValue(Me), StringTable.GetString(37544), DataTables.GetInt(0) <> 0, firstPoint)
                firstMarkerId = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), firstPoint, markerAttributes)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                accepted = DataTables.GetInt(2) <> 0
                PromptReader.GetBool(StringTable.GetString(37524), DataTables.GetInt(0) <> 0, StringTable.GetString(37414), StringTable.GetString(37377), accepted)
                If If(accepted, 1, 0) <> DataTables.GetInt(0) Then Exit Do
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), firstMarkerId, DataTables.GetInt(2) <> 0)
            Loop
            Do
                ObjectPicker2.PickPoint(doc, InstanceHolder196.GetValue(Me), StringTable.GetString(37406), DataTables.GetInt(0) <> 0, secondPoint)
                secondMarkerId = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), secondPoint, markerAttributes)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                accepted = DataTables.GetInt(2) <> 0
                PromptReader.GetBool(StringTable.GetString(37524), DataTables.GetInt(0) <> 0, StringTable.GetString(37414), StringTable.GetString(37377), accepted)
                If If(accepted, 1, 0) <> DataTables.GetInt(0) Then Exit Do
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), secondMarkerId, DataTables.GetInt(2) <> 0)
            Loop
            Do
                ObjectPicker2.PickPoint(doc, InstanceHolder196.GetValue(Me), StringTable.GetString(37490), DataTables.GetInt(0) <> 0, thirdPoint)
                thirdMarkerId = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), thirdPoint, markerAttributes)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                accepted = DataTables.GetInt(2) <> 0
                PromptReader.GetBool(StringTable.GetString(37524), DataTables.GetInt(0) <> 0, StringTable.GetString(37414), StringTable.GetString(37377), accepted)
                If If(accepted, 1, 0) <> DataTables.GetInt(0) Then Exit Do
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), thirdMarkerId, DataTables.GetInt(2) <> 0)
            Loop
            ' The fourth pick starts from the InstanceHolder137 value and allows the GetInt(2)
            ' option. If InstanceHolder137 then equals the OriginProvider point, the loop ends
            ' with hasExtraPoint holding the GetInt(0) flag and no marker. Otherwise hasExtraPoint
            ' switches to the GetInt(2) flag and the usual confirm step runs.
            Do
                pointValue = InstanceHolder137.GetValue(Me)
                ObjectPicker2.PickPoint(doc, InstanceHolder196.GetValue(Me), StringTable.GetString(37447), DataTables.GetInt(2) <> 0, pointValue)
                InstanceHolder178.SetValue(Me, pointValue)
                hasExtraPoint = DataTables.GetInt(0) <> 0
                If If(PointComparer.AreEqual(InstanceHolder137.GetValue(Me), OriginProvider.GetOrigin()), 1, 0) <> DataTables.GetInt(0) Then Exit Do
                hasExtraPoint = DataTables.GetInt(2) <> 0
                fourthMarkerId = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), InstanceHolder137.GetValue(Me), markerAttributes)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                accepted = DataTables.GetInt(2) <> 0
                PromptReader.GetBool(StringTable.GetString(37524), DataTables.GetInt(0) <> 0, StringTable.GetString(37414), StringTable.GetString(37377), accepted)
                If If(accepted, 1, 0) <> DataTables.GetInt(0) Then Exit Do
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), fourthMarkerId, DataTables.GetInt(2) <> 0)
            Loop
            ' All four alignment markers are removed only after every pick has been accepted, so
            ' the user sees earlier picks while making later ones.
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), firstMarkerId, DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), secondMarkerId, DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), thirdMarkerId, DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), fourthMarkerId, DataTables.GetInt(2) <> 0)

            ' The base point lies on the line from the first to the second pick, at a curve
            ' parameter equal to the line length times GetDouble(21)/GetDouble(58). The tilt stage
            ' later in the method uses the same ratio for its own axis point.
            baseLine = New Rhino.Geometry.Line(firstPoint, secondPoint)
            baseLinePoint = CurveParameterPoint.PointAt(CurveConverter2.ToNurbsCurve(baseLine), LineLengthCalculator.GetLength(baseLine) * DataTables.GetDouble(21) / DataTables.GetDouble(58))
            ' Without an accepted fourth point, the heel target is extrapolated from the base
            ' point through the third pick by the GetDouble(206) factor. For example, with the
            ' base point at (0, 0, 0), the third point at (100, 0, 0) and a factor k, the result
            ' is (100 + 100k, 0, 0).
            If If(hasExtraPoint, 1, 0) = DataTables.GetInt(0) Then
                Dim offset As Rhino.Geometry.Vector3d = CurveFactory2.Subtract(thirdPoint, baseLinePoint)
                offset = VectorScaler3.Scale(DataTables.GetDouble(206), offset)
                InstanceHolder098.SetValue(Me, MidpointCalculator.Add(thirdPoint, offset))
            Else
                ' With a fourth point, a finite plane surface is built through the third, second
                ' and first picks, spanning GetDouble(19) to GetDouble(20) in both directions. The
                ' fourth point is projected onto it by closest-point parameters, so a point
                ' outside that span lands on the surface edge.
                Dim pointPlane As New Rhino.Geometry.Plane(thirdPoint, secondPoint, firstPoint)
                Dim pointSurface As New Rhino.Geometry.PlaneSurface(pointPlane, New Rhino.Geometry.Interval(DataTables.GetDouble(19), DataTables.GetDouble(20)), New Rhino.Geometry.Interval(DataTables.GetDouble(19), DataTables.GetDouble(20)))
                SurfaceClosestPointSetter.ClosestPoint(pointSurface, InstanceHolder137.GetValue(Me), uParameter, vParameter)
                InstanceHolder098.SetValue(Me, SurfacePointEvaluator.PointAt(pointSurface, uParameter, vParameter))
            End If

            ' The InstanceHolder205 flag swaps the first and second picks in the frame plane,
            ' which reverses its normal. The frame's X axis runs from InstanceHolder097 towards
            ' the base point, and its Y axis is that direction crossed with the normal, so mapping
            ' the frame to world XY puts InstanceHolder097 at the origin and the base point on the
            ' +X axis.
            If If(InstanceHolder205.GetValue(Me), 1, 0) = DataTables.GetInt(0) Then
                framePlane = New Rhino.Geometry.Plane(InstanceHolder097.GetValue(Me), firstPoint, secondPoint)
                Dim normalA As Rhino.Geometry.Vector3d = FrameVectorCalc.GetNormal(framePlane)
                Dim directionA As Rhino.Geometry.Vector3d = CurveFactory2.Subtract(baseLinePoint, InstanceHolder097.GetValue(Me))
                alignPlane = New Rhino.Geometry.Plane(InstanceHolder097.GetValue(Me), directionA, CrossProductCalculator.Cross(directionA, normalA))
            Else
                framePlane = New Rhino.Geometry.Plane(InstanceHolder097.GetValue(Me), secondPoint, firstPoint)
                Dim normalB As Rhino.Geometry.Vector3d = FrameVectorCalc.GetNormal(framePlane)
                Dim directionB As Rhino.Geometry.Vector3d = CurveFactory2.Subtract(baseLinePoint, InstanceHolder097.GetValue(Me))
                alignPlane = New Rhino.Geometry.Plane(InstanceHolder097.GetValue(Me), directionB, CrossProductCalculator.Cross(directionB, normalB))
            End If

            ' The alignment goes to the document object and the held mesh, and the mesh is then
            ' refreshed through InstanceHolder206. The InstanceHolder097 and InstanceHolder137
            ' points, the three picks and the base point follow, because the later scale and tilt
            ' are built from their new positions.
            alignTransform = PlaneTransformFactory.PlaneToPlane(alignPlane, PlaneFactory2.GetWorldXY())
            PlaneTransformer.Transform(alignPlane, alignTransform)
            InstanceHolder195.SetValue(Me, ObjectTransformer.Transform(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), alignTransform, DataTables.GetInt(2) <> 0))
            BrepEditor.Transform(InstanceHolder198.GetValue(Me), alignTransform)
            InstanceHolder197.SetValue(Me, DirectCast(InstanceHolder206.GetValue(InstanceHolder198.GetValue(Me)), Rhino.Geometry.Mesh))
            pointValue = InstanceHolder097.GetValue(Me)
            PointNudger.Transform(pointValue, alignTransform)
            InstanceHolder098.SetValue(Me, pointValue)
            PointNudger.Transform(firstPoint, alignTransform)
            PointNudger.Transform(secondPoint, alignTransform)
            PointNudger.Transform(thirdPoint, alignTransform)
            pointValue = InstanceHolder137.GetValue(Me)
            PointNudger.Transform(pointValue, alignTransform)
            InstanceHolder178.SetValue(Me, pointValue)
            PointNudger.Transform(baseLinePoint, alignTransform)

            ' When the first two picks lie closer together than GetDouble(21), everything is
            ' scaled about the OriginProvider point by GetDouble(20). The same set of objects and
            ' points is updated as for the alignment, including the base point.
            If PointDistance.Between(firstPoint, secondPoint) < DataTables.GetDouble(21) Then
                alignTransform = ScaleTransformFactory.Scale(OriginProvider.GetOrigin(), DataTables.GetDouble(20))
                InstanceHolder195.SetValue(Me, ObjectTransformer.Transform(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), alignTransform, DataTables.GetInt(2) <> 0))
                BrepEditor.Transform(InstanceHolder198.GetValue(Me), alignTransform)
                InstanceHolder197.SetValue(Me, DirectCast(InstanceHolder206.GetValue(InstanceHolder198.GetValue(Me)), Rhino.Geometry.Mesh))
                pointValue = InstanceHolder097.GetValue(Me)
                PointNudger.Transform(pointValue, alignTransform)
                InstanceHolder098.SetValue(Me, pointValue)
                PointNudger.Transform(firstPoint, alignTransform)
                PointNudger.Transform(secondPoint, alignTransform)
                PointNudger.Transform(thirdPoint, alignTransform)
                pointValue = InstanceHolder137.GetValue(Me)
                PointNudger.Transform(pointValue, alignTransform)
                InstanceHolder178.SetValue(Me, pointValue)
                PointNudger.Transform(baseLinePoint, alignTransform)
            End If

            ' The tilt angle is the arctangent of InstanceHolder189 over the base distance times
            ' GetDouble(207). For example, a rise of 10 over a scaled base of 200 gives
            ' atan(0.05), about 0.05. The axis is the vector built from GetDouble(13) and
            ' GetDouble(21) and is reversed when InstanceHolder205 is set. The base point is the
            ' rotation centre and stays fixed, so it is not transformed again.
            If InstanceHolder203.GetValue(settings) = DataTables.GetDouble(21) Then
                Dim baseLength As Double = PointDistance.Between(InstanceHolder097.GetValue(Me), baseLinePoint) * DataTables.GetDouble(207)
                Dim tiltAngle As Double = AngleMath.Atan(InstanceHolder189.GetValue(Me) / baseLength)
                Dim tiltAxis As New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(21), DataTables.GetDouble(13))
                If InstanceHolder205.GetValue(Me) Then VectorNormalizer.Reverse(tiltAxis)
                alignTransform = RotationFactory.Rotation(tiltAngle, tiltAxis, baseLinePoint)
                InstanceHolder195.SetValue(Me, ObjectTransformer.Transform(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), alignTransform, DataTables.GetInt(2) <> 0))
                BrepEditor.Transform(InstanceHolder198.GetValue(Me), alignTransform)
                InstanceHolder197.SetValue(Me, DirectCast(InstanceHolder206.GetValue(InstanceHolder198.GetValue(Me)), Rhino.Geometry.Mesh))
                pointValue = InstanceHolder097.GetValue(Me)
                PointNudger.Transform(pointValue, alignTransform)
                InstanceHolder098.SetValue(Me, pointValue)
                PointNudger.Transform(firstPoint, alignTransform)
                PointNudger.Transform(secondPoint, alignTransform)
                PointNudger.Transform(thirdPoint, alignTransform)
                pointValue = InstanceHolder137.GetValue(Me)
                PointNudger.Transform(pointValue, alignTransform)
                InstanceHolder178.SetValue(Me, pointValue)
            End If

            ' When alignment is enabled, three corners and a length, scaled from the heel-to-base
            ' distance, are written as text into a string array. The array has GetInt(23) slots
            ' filled at table-given indices, and its concatenation is passed to
            ' CommandPrompt2.Show.
            If AlignmentOptions.IsEnabled(settings) Then
                Dim scaleLength As Double = PointDistance.Between(InstanceHolder097.GetValue(Me), baseLinePoint) * DataTables.GetDouble(208)
                Dim corner1 As New Rhino.Geometry.Point3d(DataTables.GetDouble(22), -scaleLength * DataTables.GetDouble(8), DataTables.GetDouble(22))
                Dim corner2 As New Rhino.Geometry.Point3d(scaleLength * DataTables.GetDouble(208), -scaleLength * DataTables.GetDouble(8), DataTables.GetDouble(22))
                Dim corner3 As New Rhino.Geometry.Point3d(scaleLength * DataTables.GetDouble(208), scaleLength * DataTables.GetDouble(8), DataTables.GetDouble(22))
                Dim lengthValue As Double = scaleLength * DataTables.GetDouble(8) + DataTables.GetDouble(24)
                Dim commandParts As String() = New String(DataTables.GetInt(23) - 1) {}
                commandParts(DataTables.GetInt(0)) = StringTable.GetString(37155)
                commandParts(DataTables.GetInt(2)) = corner1.ToString()
                commandParts(DataTables.GetInt(4)) = StringTable.GetString(37246)
                commandParts(DataTables.GetInt(1)) = corner2.ToString()
                commandParts(DataTables.GetInt(5)) = StringTable.GetString(37246)
                commandParts(DataTables.GetInt(6)) = corner3.ToString()
                commandParts(DataTables.GetInt(7)) = StringTable.GetString(37246)
                commandParts(DataTables.GetInt(14)) = TextFormatter.Format(lengthValue)
                commandParts(DataTables.GetInt(9)) = StringTable.GetString(37047)
                CommandPrompt2.Show(StringJoiner.Concat(commandParts), DataTables.GetInt(2) <> 0)

                ' Serial numbers taken before and after the second Show call bracket the objects
                ' it creates. The loop bound is computed in Long and then converted with CUInt,
                ' which raises OverflowException if the bound is negative. Serials that resolve to
                ' no object are skipped.
                Dim firstSerial As UInteger = InstanceHolder207.GetValue()
                CommandPrompt2.Show(StringTable.GetString(37070), DataTables.GetInt(0) <> 0)
                Dim lastSerial As UInteger = InstanceHolder207.GetValue()
                Dim newObjects As System.Collections.Generic.List(Of Rhino.DocObjects.RhinoObject) = ObjectListFactory.Create()
                For serial As UInteger = firstSerial To CUInt(CLng(lastSerial) - DataTables.GetInt(2)) Step CUInt(DataTables.GetInt(2))
                    Dim newObject As Rhino.DocObjects.RhinoObject = InstanceHolder208.GetValue(DocumentAccess2.GetObjects(doc), serial)
                    If newObject IsNot Nothing Then ObjectListAdder.Add(newObjects, newObject)
                Next

                'Find the Piece Closest to the Third Point
                Dim closestDistance As Double = DataTables.GetDouble(17)
                For Each candidate As Rhino.DocObjects.RhinoObject In newObjects
                    Dim pieceMesh As Rhino.Geometry.Mesh = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), ObjectIdGetter.GetId(candidate))), Rhino.Geometry.Mesh)
                    If pieceMesh IsNot Nothing Then
                        For Each pieceVertex As Rhino.Geometry.Point3f In MeshVertexCollector.GetVertices(pieceMesh)
                            If PointDistance.Between(thirdPoint, PointConverter.ToPoint3d(pieceVertex)) < closestDistance Then
                                closestObject = candidate
                                closestDistance = PointDistance.Between(thirdPoint, PointConverter.ToPoint3d(pieceVertex))
                            End If
                        Next
                    End If
                Next

                ' The nearest piece is removed from the document. Each other piece in turn becomes
                ' the stored scan id and gets the standard attributes, so after the loop the
                ' stored id is the last remaining piece in list order.
                For Each piece As Rhino.DocObjects.RhinoObject In newObjects
                    If GuidComparer.AreEqual(ObjectIdGetter.GetId(piece), ObjectIdGetter.GetId(closestObject)) Then
                        ObjectRemover.Remove(DocumentAccess2.GetObjects(doc), piece)
                    Else
                        InstanceHolder195.SetValue(Me, ObjectIdGetter.GetId(piece))
                        attributes = AttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))
                        CallByName(attributes, StringTable.GetString(37635), CallType.Let, StringTable.GetString(37636))
                        DocumentObjects.ModifyAttributes(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DirectCast(attributes, Rhino.DocObjects.ObjectAttributes), DataTables.GetInt(2) <> 0)
                    End If
                Next
            End If
            SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
        End If

        Dim useLinePoint As Boolean
        Dim tempLine As Rhino.Geometry.Line
        Dim markerIdA As System.Guid
        Dim confirmed As Boolean
        Dim markerIdB As System.Guid
        Dim markerIdE As System.Guid

        ' When the InstanceHolder209 setting, turned into 0 or 1, equals GetInt(0), points are
        ' requested in a prepared top view against a slice outline; otherwise the Else branch has
        ' the user pick directly on the scan. The later heel request and the cross-line step
        ' follow the same test.
        If If(InstanceHolder209.GetValue(settings), 1, 0) = DataTables.GetInt(0) Then
            ConsoleOutput.WriteLine(StringTable.GetString(36971))
            ' Every outline slice in this method uses a plane through the point built from
            ' GetDouble(13) with a normal built from GetDouble(13) and GetDouble(21), and only the
            ' first returned polyline is used. A Nothing result leads to a message, restored
            ' layers and a return of the GetInt(0) flag.
            Dim typedSections As Rhino.Geometry.Polyline() = MeshSlicer.Slice(InstanceHolder198.GetValue(Me), New Rhino.Geometry.Plane(New Rhino.Geometry.Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))))
            If typedSections Is Nothing Then
                SingletonHolder478.Show(StringTable.GetString(42066), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(44335))
                RestoreLayerVisibility()
                Return DataTables.GetInt(0) <> 0
            End If
            sectionPolyline = typedSections(DataTables.GetInt(0))
            ' The outline's id is kept so that the outline can later be deleted and replaced with
            ' a slice of the refreshed mesh.
            sectionCurveId = PolylineAdder.Add(DocumentAccess2.GetObjects(doc), sectionPolyline)
            ConsoleOutput.WriteLine(StringTable.GetString(44940))
            ' The scan's document object is removed here. It is re-added before the third point
            ' request, or right away when one of the first two requests returns the default point.
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DataTables.GetInt(2) <> 0)
            ConsoleOutput.WriteLine(StringTable.GetString(45034))
            ViewportBinder.SetMaximized(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(ActiveDocumentSource.GetActiveDoc())), DataTables.GetInt(2) <> 0)
            ' The current view is saved under the name in table string 44841 before it is
            ' reconfigured. The end of the method looks this name up again to restore the view.
            ViewAnnotator.Save(DocumentReader.GetNamedViews(doc), StringTable.GetString(44841), ViewportTools.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetInstance())))
            ConsoleOutput.WriteLine(StringTable.GetString(44754))
            SingletonHolder533.SetActiveView(SingletonHolder531.GetViews(doc), SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
            ViewportBinder.SetMaximized(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc)), DataTables.GetInt(2) <> 0)
            Dim topViewport As Rhino.Display.RhinoViewport = ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
            ' The top viewport is set from the origin, axis and normal of world XY, then zoomed to
            ' extents.
            ViewportConfigurator.Configure(topViewport, PointFactory2.GetOrigin(PlaneFactory2.GetWorldXY()), PlaneAxisGetter.GetAxis(PlaneFactory2.GetWorldXY()), NormalCalc.GetNormal(PlaneFactory2.GetWorldXY()), DataTables.GetInt(2) <> 0)
            ViewportRefresher.ZoomExtents(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))))
            ConsoleOutput.WriteLine(StringTable.GetString(44607))
            view = ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))
            ' With no active view, the test value is GetInt(0); otherwise it is 1 when the
            ' viewport state, turned into 0 or 1, equals GetInt(0). A non-zero value sets the
            ' state with the GetInt(2) flag and redraws.
            If If(view Is Nothing, DataTables.GetInt(0), If(If(ViewportVisibility.GetState(ViewHandleResolver.GetViewport(view)), 1, 0) = DataTables.GetInt(0), 1, 0)) <> 0 Then
                ViewportCommit.SetState(ViewHandleResolver.GetViewport(view), DataTables.GetInt(2) <> 0)
                ViewRedraw.Redraw(view)
            End If
            ConsoleOutput.WriteLine(StringTable.GetString(44626))
            ' The object snap modes are replaced with the value cast from GetInt(4) before the
            ' points are requested.
            OsnapSettings.SetModes(CType(DataTables.GetInt(4), Rhino.ApplicationSettings.OsnapModes))
            ConsoleOutput.WriteLine(StringTable.GetString(44473))

            ' A point equal to New Point3d() counts as no input. In that case the scan is re-added
            ' with its attributes, the layers are reset and the method returns the GetInt(0) flag.
            pointValue = InstanceHolder093.GetValue(Me)
            CommandPrompt.GetPoint(StringTable.GetString(44537), DataTables.GetInt(0) <> 0, pointValue)
            InstanceHolder094.SetValue(Me, pointValue)
            If PointComparer.AreEqual(InstanceHolder093.GetValue(Me), New Rhino.Geometry.Point3d()) Then
                SingletonHolder478.Show(StringTable.GetString(44505), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(44335))
                attributes = AttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))
                CallByName(attributes, StringTable.GetString(37635), CallType.Let, StringTable.GetString(37636))
                InstanceHolder195.SetValue(Me, MeshAttributeAdder.AddMesh(DocumentAccess2.GetObjects(doc), InstanceHolder198.GetValue(Me), DirectCast(attributes, Rhino.DocObjects.ObjectAttributes)))
                RestoreLayerVisibility()
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                Return DataTables.GetInt(0) <> 0
            End If
            ' The accepted first point is copied into InstanceHolder210, the holder that the
            ' projection step further down overwrites with the point where the probe hits the
            ' scan.
            InstanceHolder210.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder093.GetValue(Me)))

            pointValue = InstanceHolder095.GetValue(Me)
            CommandPrompt.GetPoint(StringTable.GetString(44304), DataTables.GetInt(0) <> 0, pointValue)
            InstanceHolder096.SetValue(Me, pointValue)
            If PointComparer.AreEqual(InstanceHolder095.GetValue(Me), New Rhino.Geometry.Point3d()) Then
                SingletonHolder478.Show(StringTable.GetString(44505), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(44335))
                attributes = AttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))
                CallByName(attributes, StringTable.GetString(37635), CallType.Let, StringTable.GetString(37636))
                InstanceHolder195.SetValue(Me, MeshAttributeAdder.AddMesh(DocumentAccess2.GetObjects(doc), InstanceHolder198.GetValue(Me), DirectCast(attributes, Rhino.DocObjects.ObjectAttributes)))
                RestoreLayerVisibility()
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                Return DataTables.GetInt(0) <> 0
            End If
            ' The second point goes through the same default-point check and early return, and is
            ' then copied into InstanceHolder211 for its own projection.
            InstanceHolder211.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder095.GetValue(Me)))

            ConsoleOutput.WriteLine(StringTable.GetString(44221))
            ' The scan is added back without the attribute step so that it is visible while the
            ' third point is requested. It is removed again right after the request.
            InstanceHolder195.SetValue(Me, MeshObjectAdder.AddMesh(DocumentAccess2.GetObjects(doc), InstanceHolder198.GetValue(Me)))
            SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))

            ' The third request allows the GetInt(2) option. A default result is not treated as a
            ' cancel: useLinePoint instead places the point on the line from the second to the
            ' first point, at the line length times GetDouble(209).
            pointValue = InstanceHolder101.GetValue(Me)
            CommandPrompt.GetPoint(StringTable.GetString(44263), DataTables.GetInt(2) <> 0, pointValue)
            InstanceHolder102.SetValue(Me, pointValue)
            useLinePoint = DataTables.GetInt(0) <> 0
            If PointComparer.AreEqual(InstanceHolder101.GetValue(Me), New Rhino.Geometry.Point3d()) Then useLinePoint = DataTables.GetInt(2) <> 0
            InstanceHolder212.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder101.GetValue(Me)))
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DataTables.GetInt(2) <> 0)
            If useLinePoint Then
                tempLine = New Rhino.Geometry.Line(InstanceHolder095.GetValue(Me), InstanceHolder093.GetValue(Me))
                Dim toeLineCurve As Rhino.Geometry.NurbsCurve = CurveConverter2.ToNurbsCurve(tempLine)
                InstanceHolder102.SetValue(Me, CurveParameterPoint.PointAt(toeLineCurve, CurveLengthCalculator.GetLength(toeLineCurve) * DataTables.GetDouble(209)))
            End If
            ' InstanceHolder212 is set from InstanceHolder101 both before and after the line
            ' fallback, so the second copy is the one in place after that step.
            InstanceHolder212.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder101.GetValue(Me)))
        Else
            ' The Else path picks each point on the scan with the same marker and confirm loop
            ' used in alignment. InstanceHolder094 then gets the pick's X and Y with Z set to
            ' GetDouble(13), and the later probe line starts from that flattened position.
            Do
                CommandPrompt2.Show(StringTable.GetString(37714), DataTables.GetInt(0) <> 0)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                pointValue = InstanceHolder213.GetValue(Me)
                ObjectPicker2.PickPoint(doc, InstanceHolder196.GetValue(Me), StringTable.GetString(44080), DataTables.GetInt(0) <> 0, pointValue)
                InstanceHolder210.SetValue(Me, pointValue)
                markerIdA = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), InstanceHolder213.GetValue(Me), markerAttributes)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                confirmed = DataTables.GetInt(2) <> 0
                PromptReader.GetBool(StringTable.GetString(37524), DataTables.GetInt(0) <> 0, StringTable.GetString(37414), StringTable.GetString(37377), confirmed)
                If If(confirmed, 1, 0) <> DataTables.GetInt(0) Then Exit Do
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerIdA, DataTables.GetInt(2) <> 0)
            Loop
            InstanceHolder094.SetValue(Me, New Rhino.Geometry.Point3d(PointXReader2.GetX(InstanceHolder213.GetValue(Me)), PointYReader2.GetY(InstanceHolder213.GetValue(Me)), DataTables.GetDouble(13)))

            Do
                pointValue = InstanceHolder214.GetValue(Me)
                ObjectPicker2.PickPoint(doc, InstanceHolder196.GetValue(Me), StringTable.GetString(43770), DataTables.GetInt(0) <> 0, pointValue)
                InstanceHolder211.SetValue(Me, pointValue)
                markerIdB = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), InstanceHolder214.GetValue(Me), markerAttributes)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                confirmed = DataTables.GetInt(2) <> 0
                PromptReader.GetBool(StringTable.GetString(37524), DataTables.GetInt(0) <> 0, StringTable.GetString(37414), StringTable.GetString(37377), confirmed)
                If If(confirmed, 1, 0) <> DataTables.GetInt(0) Then Exit Do
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerIdB, DataTables.GetInt(2) <> 0)
            Loop
            InstanceHolder096.SetValue(Me, New Rhino.Geometry.Point3d(PointXReader2.GetX(InstanceHolder214.GetValue(Me)), PointYReader2.GetY(InstanceHolder214.GetValue(Me)), DataTables.GetDouble(13)))

            ' For the third pick, a default point ends the loop at once, uses the same fallback on
            ' the line between the first two points and skips the marker. pointMissing then keeps
            ' the flattened copy below from overwriting that fallback.
            Dim pointMissing As Boolean = False
            Do
                pointValue = InstanceHolder215.GetValue(Me)
                ObjectPicker2.PickPoint(doc, InstanceHolder196.GetValue(Me), StringTable.GetString(43572), DataTables.GetInt(0) <> 0, pointValue)
                InstanceHolder212.SetValue(Me, pointValue)
                If PointComparer.AreEqual(InstanceHolder215.GetValue(Me), New Rhino.Geometry.Point3d()) Then
                    tempLine = New Rhino.Geometry.Line(InstanceHolder095.GetValue(Me), InstanceHolder093.GetValue(Me))
                    Dim lineCurve As Rhino.Geometry.NurbsCurve = CurveConverter2.ToNurbsCurve(tempLine)
                    InstanceHolder102.SetValue(Me, CurveParameterPoint.PointAt(lineCurve, CurveLengthCalculator.GetLength(lineCurve) * DataTables.GetDouble(209)))
                    pointMissing = True
                    Exit Do
                End If
                markerIdC = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), InstanceHolder215.GetValue(Me), markerAttributes)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                confirmed = DataTables.GetInt(2) <> 0
                PromptReader.GetBool(StringTable.GetString(37524), DataTables.GetInt(0) <> 0, StringTable.GetString(37414), StringTable.GetString(37377), confirmed)
                If If(confirmed, 1, 0) <> DataTables.GetInt(0) Then Exit Do
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerIdC, DataTables.GetInt(2) <> 0)
            Loop
            If Not pointMissing Then
                InstanceHolder102.SetValue(Me, New Rhino.Geometry.Point3d(PointXReader2.GetX(InstanceHolder215.GetValue(Me)), PointYReader2.GetY(InstanceHolder215.GetValue(Me)), DataTables.GetDouble(13)))
            End If
            InstanceHolder212.SetValue(Me, New Rhino.Geometry.Point3d(PointXReader2.GetX(InstanceHolder101.GetValue(Me)), PointYReader2.GetY(InstanceHolder101.GetValue(Me)), DataTables.GetDouble(13)))

            ' The fourth point is requested only according to the hasExtraPoint value left by the
            ' alignment stage. Its X and Y go into InstanceHolder098 with Z set to GetDouble(13).
            If If(hasExtraPoint, 1, 0) = DataTables.GetInt(0) Then
                Do
                    pointValue = InstanceHolder137.GetValue(Me)
                    ObjectPicker2.PickPoint(doc, InstanceHolder196.GetValue(Me), StringTable.GetString(43409), DataTables.GetInt(0) <> 0, pointValue)
                    InstanceHolder178.SetValue(Me, pointValue)
                    markerIdD = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), InstanceHolder137.GetValue(Me), markerAttributes)
                    SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                    confirmed = DataTables.GetInt(2) <> 0
                    PromptReader.GetBool(StringTable.GetString(37524), DataTables.GetInt(0) <> 0, StringTable.GetString(37414), StringTable.GetString(37377), confirmed)
                    If If(confirmed, 1, 0) <> DataTables.GetInt(0) Then Exit Do
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerIdD, DataTables.GetInt(2) <> 0)
                Loop
                InstanceHolder098.SetValue(Me, New Rhino.Geometry.Point3d(PointXReader2.GetX(InstanceHolder137.GetValue(Me)), PointYReader2.GetY(InstanceHolder137.GetValue(Me)), DataTables.GetDouble(13)))
            End If

            ' When alignment is disabled, a side point is picked and InstanceHolder175 keeps its Y
            ' and Z with X set to GetDouble(13). Its marker is deleted right away, so it is not in
            ' the cleanup list below.
            If If(AlignmentOptions.IsEnabled(settings), 1, 0) = DataTables.GetInt(0) Then
                Do
                    pointValue = InstanceHolder216.GetValue(Me)
                    ObjectPicker2.PickPoint(doc, InstanceHolder196.GetValue(Me), StringTable.GetString(43314), DataTables.GetInt(0) <> 0, pointValue)
                    InstanceHolder217.SetValue(Me, pointValue)
                    markerIdE = ObjectAdder.AddPoint(DocumentAccess2.GetObjects(doc), InstanceHolder216.GetValue(Me), markerAttributes)
                    SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                    confirmed = DataTables.GetInt(2) <> 0
                    PromptReader.GetBool(StringTable.GetString(37524), DataTables.GetInt(0) <> 0, StringTable.GetString(37414), StringTable.GetString(37377), confirmed)
                    If If(confirmed, 1, 0) <> DataTables.GetInt(0) Then Exit Do
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerIdE, DataTables.GetInt(2) <> 0)
                Loop
                InstanceHolder175.SetValue(Me, New Rhino.Geometry.Point3d(DataTables.GetDouble(13), PointYReader2.GetY(InstanceHolder216.GetValue(Me)), CoordinateZ.GetZ(InstanceHolder216.GetValue(Me))))
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerIdE, DataTables.GetInt(2) <> 0)
            End If

            ' The markers from the remaining point loops are deleted only now, so the earlier
            ' picks stay visible during later requests.
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerIdA, DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerIdB, DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerIdC, DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), markerIdD, DataTables.GetInt(2) <> 0)
        End If

        'Project the First Point onto the Scan
        stepVector = CurveFactory2.Subtract(InstanceHolder095.GetValue(Me), InstanceHolder093.GetValue(Me))
        VectorZeroTest.Unitize(stepVector)
        stepVector = VectorScaler3.Scale(DataTables.GetDouble(10), stepVector)
        Dim faceIds As Integer() = Nothing
        Dim attempt As Integer = DataTables.GetInt(0)
        Do
            Dim probeLine As New Rhino.Geometry.Line(InstanceHolder093.GetValue(Me), New Rhino.Geometry.Point3d(PointXReader2.GetX(InstanceHolder093.GetValue(Me)), PointYReader2.GetY(InstanceHolder093.GetValue(Me)), DataTables.GetDouble(0)))
            faceIds = Nothing
            Dim hits As Rhino.Geometry.Point3d() = MeshLineIntersector.Intersect(InstanceHolder198.GetValue(Me), probeLine, faceIds)
            ' A miss is any result with fewer than GetInt(2) points. The Do...Loop While form
            ' makes at least one attempt, and the limit for this probe is GetInt(35).
            If hits.Length < DataTables.GetInt(2) Then
                InstanceHolder094.SetValue(Me, MidpointCalculator.Add(InstanceHolder093.GetValue(Me), stepVector))
            Else
                InstanceHolder210.SetValue(Me, hits(DataTables.GetInt(0)))
                Exit Do
            End If
            attempt += DataTables.GetInt(2)
        Loop While attempt <= DataTables.GetInt(35)

        'Project the Second Point onto the Scan
        stepVector = CurveFactory2.Subtract(InstanceHolder093.GetValue(Me), InstanceHolder095.GetValue(Me))
        VectorZeroTest.Unitize(stepVector)
        stepVector = VectorScaler3.Scale(DataTables.GetDouble(10), stepVector)
        Dim secondAttempt As Integer = DataTables.GetInt(0)
        Do
            Dim secondProbeLine As New Rhino.Geometry.Line(InstanceHolder095.GetValue(Me), New Rhino.Geometry.Point3d(PointXReader2.GetX(InstanceHolder095.GetValue(Me)), PointYReader2.GetY(InstanceHolder095.GetValue(Me)), DataTables.GetDouble(0)))
            faceIds = Nothing
            Dim secondHits As Rhino.Geometry.Point3d() = MeshLineIntersector.Intersect(InstanceHolder198.GetValue(Me), secondProbeLine, faceIds)
            If secondHits.Length < DataTables.GetInt(2) Then
                InstanceHolder096.SetValue(Me, MidpointCalculator.Add(InstanceHolder095.GetValue(Me), stepVector))
            Else
                InstanceHolder211.SetValue(Me, secondHits(DataTables.GetInt(0)))
                Exit Do
            End If
            secondAttempt += DataTables.GetInt(2)
        Loop While secondAttempt <= DataTables.GetInt(3)

        ' When alignment is enabled, each sweep round slices the working mesh, keeps the outline
        ' vertex farthest from InstanceHolder101 as the new InstanceHolder098 value, and then
        ' calls InstanceHolder219. Rounds run while the counter, starting at GetInt(0), is at most
        ' GetInt(1).
        workMesh = InstanceHolder218.GetValue(Me)
        If AlignmentOptions.IsEnabled(settings) Then
            Dim sweep As Integer = DataTables.GetInt(0)
            Do
                sectionPolyline = MeshSlicer.Slice(workMesh, New Rhino.Geometry.Plane(New Rhino.Geometry.Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))))(DataTables.GetInt(0))
                For Each outlineVertex As Rhino.Geometry.Point3d In sectionPolyline
                    tempLine = New Rhino.Geometry.Line(outlineVertex, InstanceHolder101.GetValue(Me))
                    Dim distance As Double = LineLengthCalculator.GetLength(tempLine)
                    If distance > maxDistance Then
                        maxDistance = distance
                        InstanceHolder098.SetValue(Me, outlineVertex)
                    End If
                Next
                InstanceHolder219.Invoke(Me)
                sweep += DataTables.GetInt(2)
            Loop While sweep <= DataTables.GetInt(1)
            ' After the sweep, the scan is re-added with its attributes. The old outline is
            ' replaced by a slice of the refreshed InstanceHolder218 mesh, so the outline matches
            ' the mesh for the width search.
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DataTables.GetInt(2) <> 0)
            InstanceHolder195.SetValue(Me, MeshObjectAdder.AddMesh(DocumentAccess2.GetObjects(doc), InstanceHolder198.GetValue(Me)))
            Dim alignedAttributes As Object = AttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))
            CallByName(alignedAttributes, StringTable.GetString(37635), CallType.Let, StringTable.GetString(37636))
            DocumentObjects.ModifyAttributes(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DirectCast(alignedAttributes, Rhino.DocObjects.ObjectAttributes), DataTables.GetInt(2) <> 0)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), sectionCurveId, DataTables.GetInt(2) <> 0)
            workMesh = InstanceHolder218.GetValue(Me)
            sectionPolyline = MeshSlicer.Slice(workMesh, New Rhino.Geometry.Plane(New Rhino.Geometry.Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))))(DataTables.GetInt(0))
            sectionCurveId = PolylineAdder.Add(DocumentAccess2.GetObjects(doc), sectionPolyline)
        End If

        ' On the top-view path, the heel point is requested with the GetInt(2) option. If
        ' InstanceHolder097 is then the default point, heelPointMissing is set, and the width
        ' sweep later derives the heel from a cross line instead.
        If If(InstanceHolder209.GetValue(settings), 1, 0) = DataTables.GetInt(0) Then
            CommandPrompt.GetPoint(StringTable.GetString(43334), DataTables.GetInt(2) <> 0, pickedPoint)
            InstanceHolder098.SetValue(Me, New Rhino.Geometry.Point3d(pickedPoint))
            If PointComparer.AreEqual(InstanceHolder097.GetValue(Me), New Rhino.Geometry.Point3d()) Then heelPointMissing = DataTables.GetInt(2) <> 0
        End If

        ' This stage runs for the inputs that skipped the picked-point alignment. It repeats that
        ' stage's close-points scale by GetDouble(20) and the same tilt, writes the transformed
        ' InstanceHolder213, 214, 216, 215 and 137 values into their partner holders, and then
        ' calls InstanceHolder220.
        If If(AlignmentOptions.IsEnabled(settings) Or If(InstanceHolder204.GetValue(settings), 1, 0) = DataTables.GetInt(0), 1, 0) = DataTables.GetInt(0) Then
            If PointDistance.Between(InstanceHolder093.GetValue(Me), InstanceHolder095.GetValue(Me)) < DataTables.GetDouble(21) Then
                Dim turnTransform As Rhino.Geometry.Transform = ScaleTransformFactory.Scale(OriginProvider.GetOrigin(), DataTables.GetDouble(20))
                InstanceHolder195.SetValue(Me, ObjectTransformer.Transform(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), turnTransform, DataTables.GetInt(2) <> 0))
                BrepEditor.Transform(InstanceHolder198.GetValue(Me), turnTransform)
                InstanceHolder197.SetValue(Me, DirectCast(InstanceHolder206.GetValue(InstanceHolder198.GetValue(Me)), Rhino.Geometry.Mesh))
                InstanceHolder210.SetValue(Me, PointTransformer.Transform(InstanceHolder213.GetValue(Me), turnTransform))
                InstanceHolder211.SetValue(Me, PointTransformer.Transform(InstanceHolder214.GetValue(Me), turnTransform))
                InstanceHolder217.SetValue(Me, PointTransformer.Transform(InstanceHolder216.GetValue(Me), turnTransform))
                InstanceHolder212.SetValue(Me, PointTransformer.Transform(InstanceHolder215.GetValue(Me), turnTransform))
                InstanceHolder178.SetValue(Me, PointTransformer.Transform(InstanceHolder137.GetValue(Me), turnTransform))
                InstanceHolder220.Invoke(Me)
            End If
            If InstanceHolder203.GetValue(settings) = DataTables.GetDouble(21) Then
                Dim axisLine As New Rhino.Geometry.Line(InstanceHolder093.GetValue(Me), InstanceHolder095.GetValue(Me))
                ' The axis point uses the same GetDouble(21)/GetDouble(58) ratio as the base point
                ' in the alignment stage, but along the line from the first to the second main
                ' point. It is the rotation centre, so it stays fixed.
                Dim axisPoint As Rhino.Geometry.Point3d = CurveParameterPoint.PointAt(CurveConverter2.ToNurbsCurve(axisLine), LineLengthCalculator.GetLength(axisLine) * DataTables.GetDouble(21) / DataTables.GetDouble(58))
                Dim axisLength As Double = PointDistance.Between(InstanceHolder097.GetValue(Me), axisPoint) * DataTables.GetDouble(207)
                Dim tilt As Double = AngleMath.Atan(InstanceHolder189.GetValue(Me) / axisLength)
                Dim tiltDirection As New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(21), DataTables.GetDouble(13))
                If InstanceHolder205.GetValue(Me) Then VectorNormalizer.Reverse(tiltDirection)
                Dim tiltTransform As Rhino.Geometry.Transform = RotationFactory.Rotation(tilt, tiltDirection, axisPoint)
                InstanceHolder195.SetValue(Me, ObjectTransformer.Transform(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), tiltTransform, DataTables.GetInt(2) <> 0))
                BrepEditor.Transform(InstanceHolder198.GetValue(Me), tiltTransform)
                InstanceHolder197.SetValue(Me, DirectCast(InstanceHolder206.GetValue(InstanceHolder198.GetValue(Me)), Rhino.Geometry.Mesh))
                InstanceHolder210.SetValue(Me, PointTransformer.Transform(InstanceHolder213.GetValue(Me), tiltTransform))
                InstanceHolder211.SetValue(Me, PointTransformer.Transform(InstanceHolder214.GetValue(Me), tiltTransform))
                InstanceHolder217.SetValue(Me, PointTransformer.Transform(InstanceHolder216.GetValue(Me), tiltTransform))
                InstanceHolder212.SetValue(Me, PointTransformer.Transform(InstanceHolder215.GetValue(Me), tiltTransform))
                InstanceHolder178.SetValue(Me, PointTransformer.Transform(InstanceHolder137.GetValue(Me), tiltTransform))
                InstanceHolder220.Invoke(Me)
            End If
        End If

        ' Before the Y-order check, InstanceHolder219 is called, the scan is re-added with its
        ' attributes and the outline is deleted.
        InstanceHolder219.Invoke(Me)
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DataTables.GetInt(2) <> 0)
        InstanceHolder195.SetValue(Me, MeshObjectAdder.AddMesh(DocumentAccess2.GetObjects(doc), InstanceHolder198.GetValue(Me)))
        meshAttributes = AttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))
        CallByName(meshAttributes, StringTable.GetString(37635), CallType.Let, StringTable.GetString(37636))
        DocumentObjects.ModifyAttributes(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DirectCast(meshAttributes, Rhino.DocObjects.ObjectAttributes), DataTables.GetInt(2) <> 0)
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), sectionCurveId, DataTables.GetInt(2) <> 0)

        ' When alignment is disabled, the top-view path first sets up the view from world XY's
        ' unitized normal and Y axis, slices the mesh with a plane whose normal comes from
        ' GetDouble(21) and GetDouble(13), and asks for a side point into InstanceHolder175.
        If If(AlignmentOptions.IsEnabled(settings), 1, 0) = DataTables.GetInt(0) Then
            If If(InstanceHolder209.GetValue(settings), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder533.SetActiveView(SingletonHolder531.GetViews(doc), SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
                ViewportBinder.SetMaximized(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc)), DataTables.GetInt(2) <> 0)
                Dim sideViewport As Rhino.Display.RhinoViewport = ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
                ViewportConfigurator.Configure(sideViewport, PointFactory2.GetOrigin(PlaneFactory2.GetWorldXY()), VectorUnitizer.Unitize(NormalCalc.GetNormal(PlaneFactory2.GetWorldXY())), PlaneYAxisReader.GetAxis(PlaneFactory2.GetWorldXY()), DataTables.GetInt(2) <> 0)
                ViewportRefresher.ZoomExtents(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))))
                Dim sidePolyline As Rhino.Geometry.Polyline = MeshSlicer.Slice(InstanceHolder198.GetValue(Me), New Rhino.Geometry.Plane(New Rhino.Geometry.Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Rhino.Geometry.Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13))))(DataTables.GetInt(0))
                sideSectionId = PolylineAdder.Add(DocumentAccess2.GetObjects(doc), sidePolyline)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                pointValue = InstanceHolder134.GetValue(Me)
                CommandPrompt.GetPoint(StringTable.GetString(42214), DataTables.GetInt(2) <> 0, pointValue)
                InstanceHolder175.SetValue(Me, pointValue)
            End If
            ' The side probe steps only along Y, by GetDouble(210) or GetDouble(10) depending on
            ' InstanceHolder205. Each attempt casts a line parallel to X from InstanceHolder134 to
            ' X = GetDouble(110). On a hit, the first intersection goes to InstanceHolder217;
            ' after GetInt(35) attempts the loop ends.
            If If(InstanceHolder205.GetValue(Me), 1, 0) = DataTables.GetInt(0) Then
                stepVector = New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(210), DataTables.GetDouble(13))
            Else
                stepVector = New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(10), DataTables.GetDouble(13))
            End If
            Dim sideAttempt As Integer = DataTables.GetInt(0)
            Do
                Dim sideLine As New Rhino.Geometry.Line(InstanceHolder134.GetValue(Me), New Rhino.Geometry.Point3d(DataTables.GetDouble(110), PointYReader2.GetY(InstanceHolder134.GetValue(Me)), CoordinateZ.GetZ(InstanceHolder134.GetValue(Me))))
                faceIds = Nothing
                Dim sideHits As Rhino.Geometry.Point3d() = MeshLineIntersector.Intersect(InstanceHolder198.GetValue(Me), sideLine, faceIds)
                If sideHits.Length < DataTables.GetInt(2) Then
                    InstanceHolder175.SetValue(Me, MidpointCalculator.Add(InstanceHolder134.GetValue(Me), stepVector))
                Else
                    InstanceHolder217.SetValue(Me, sideHits(DataTables.GetInt(0)))
                    Exit Do
                End If
                sideAttempt += DataTables.GetInt(2)
            Loop While sideAttempt <= DataTables.GetInt(35)
            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), sideSectionId, DataTables.GetInt(2) <> 0)
        End If

        ' Display redraw is switched with the GetInt(0) flag here. Every return after this point
        ' sets it back with the GetInt(2) flag and redraws the views.
        DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), DataTables.GetInt(0) <> 0)
        ' The two main points have to be in Y order for the InstanceHolder205 flag. For example,
        ' with the first point at y = -40 and the second at y = 120, the first branch fails and
        ' the second passes. On failure, InstanceHolder221 is called with doc, redraw is
        ' re-enabled and the method returns False.
        If If(InstanceHolder205.GetValue(Me), 1, 0) = DataTables.GetInt(0) Then
            If PointYReader2.GetY(InstanceHolder093.GetValue(Me)) < PointYReader2.GetY(InstanceHolder095.GetValue(Me)) Then
                SingletonHolder478.Show(StringTable.GetString(42192), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(44335))
                InstanceHolder221.Invoke(doc)
                DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                Return False
            End If
        Else
            If PointYReader2.GetY(InstanceHolder093.GetValue(Me)) > PointYReader2.GetY(InstanceHolder095.GetValue(Me)) Then
                InstanceHolder221.Invoke(doc)
                DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                SingletonHolder478.Show(StringTable.GetString(42192), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(44335))
                Return False
            End If
        End If

        'Find the Narrowest Width of the Outline
        xDirection = New Rhino.Geometry.Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13))
        Dim sweepRound As Integer = DataTables.GetInt(0)
        Do
            workMesh = InstanceHolder218.GetValue(Me)
            Dim sections As Rhino.Geometry.Polyline() = MeshSlicer.Slice(workMesh, New Rhino.Geometry.Plane(New Rhino.Geometry.Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))))
            If sections Is Nothing Then
                SingletonHolder478.Show(StringTable.GetString(42066), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(44335))
                RestoreLayerVisibility()
                DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
                SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                Return DataTables.GetInt(0) <> 0
            End If
            sectionPolyline = sections(DataTables.GetInt(0))
            box = BoundingBoxFactory.Create(InstanceHolder198.GetValue(Me), DataTables.GetInt(0) <> 0)
            Dim boxMaxX As Double = PointXReader2.GetX(BoundingBoxCurveReader.GetMax(box))
            box = BoundingBoxFactory.Create(InstanceHolder198.GetValue(Me), DataTables.GetInt(0) <> 0)
            meshLength = boxMaxX - PointXReader2.GetX(BoundingBoxMin.GetMin(box))
            Dim offsetVector As Rhino.Geometry.Vector3d = VectorScaler3.Scale(meshLength / DataTables.GetDouble(56), xDirection)
            Dim sliceCenter As Rhino.Geometry.Point3d = MidpointCalculator.Add(New Rhino.Geometry.Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), offsetVector)
            Dim shortestWidth As Double = DataTables.GetDouble(20)
            ' The angle runs from GetDouble(38) to GetDouble(121) in GetDouble(14) steps and is
            ' converted by GetDouble(31)/GetDouble(32) before the plane turns about GetZAxis. The
            ' width is the distance from the first to the last crossing. For example, crossings at
            ' (120, -45, 0) and (120, 38, 0) give 83, which is kept if it is below the best so
            ' far.
            Dim angle As Double = DataTables.GetDouble(38)
            Do
                Dim slicePlane As New Rhino.Geometry.Plane(sliceCenter, UnitVectorProvider.GetXAxis())
                PlaneRotator.Rotate(slicePlane, angle * DataTables.GetDouble(31) / DataTables.GetDouble(32), NullVectorSource.GetZAxis())
                Dim crossings As Rhino.Geometry.Intersect.CurveIntersections = CurvePlaneIntersector.Intersect(PolylineCurveConverter.ToCurve(sectionPolyline), slicePlane, DataTables.GetDouble(16))
                If crossings IsNot Nothing Then
                    Dim widthLine As New Rhino.Geometry.Line(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetAt(crossings, DataTables.GetInt(0))), IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetAt(crossings, CurveIntersectionCounter.Count(crossings) - DataTables.GetInt(2))))
                    Dim width As Double = LineLengthCalculator.GetLength(widthLine)
                    If width < shortestWidth Then
                        shortestWidth = width
                        narrowestLine = widthLine
                        ' The narrowest result stores the angle, offset by GetDouble(63) and
                        ' negated with the same conversion, together with the width. shortestWidth
                        ' resets to GetDouble(20) each round, but narrowestLine changes only when
                        ' a width beats it.
                        InstanceHolder118.SetValue(Me, -(angle - DataTables.GetDouble(63)) * DataTables.GetDouble(31) / DataTables.GetDouble(32))
                        InstanceHolder222.SetValue(Me, width)
                    End If
                End If
                angle += DataTables.GetDouble(14)
            Loop While angle <= DataTables.GetDouble(121)
            ' When the heel is missing on the top-view path, a line is started at the narrowest
            ' line's length divided by GetDouble(1). It runs in InstanceHolder223's direction
            ' turned by GetDouble(48) about Z and is extended by GetDouble(20) at both ends. Its
            ' crossing with the outline that has the lowest X, compared against a start value of
            ' GetDouble(0), becomes InstanceHolder098.
            If heelPointMissing And If(InstanceHolder209.GetValue(settings), 1, 0) = DataTables.GetInt(0) Then
                Dim crossDirection As Rhino.Geometry.Vector3d = InstanceHolder223.GetValue(narrowestLine)
                VectorMath.Rotate(crossDirection, DataTables.GetDouble(48), NullVectorSource.GetZAxis())
                Dim crossLine As New Rhino.Geometry.Line(CurveParameterPoint.PointAt(CurveConverter2.ToNurbsCurve(narrowestLine), LineLengthCalculator.GetLength(narrowestLine) / DataTables.GetDouble(1)), crossDirection)
                LineExtender.Extend(crossLine, DataTables.GetDouble(20), DataTables.GetDouble(20))
                Dim crossHits As Rhino.Geometry.Intersect.CurveIntersections = CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(crossLine), PolylineCurveConverter.ToCurve(sectionPolyline), DataTables.GetDouble(16), DataTables.GetDouble(16))
                Dim minX As Double = DataTables.GetDouble(0)
                For Each hit As Rhino.Geometry.Intersect.IntersectionEvent In crossHits
                    If PointXReader2.GetX(IntersectionPointReader.GetPoint(hit)) < minX Then
                        minX = PointXReader2.GetX(IntersectionPointReader.GetPoint(hit))
                        InstanceHolder098.SetValue(Me, IntersectionPointReader.GetPoint(hit))
                    End If
                Next
                InstanceHolder219.Invoke(Me)
            End If
            sweepRound += DataTables.GetInt(2)
        Loop While sweepRound <= DataTables.GetInt(1)
        ' When SideFlagReader reports the flag set, InstanceHolder118 is replaced by the negated
        ' InstanceHolder119 value after the sweep.
        If SideFlagReader.IsSet(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) Then InstanceHolder118.SetValue(Me, -InstanceHolder119.GetValue(Me))

        ' The scan is re-added with the standard attributes, so that the document copy matches the
        ' mesh after the sweep rounds.
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DataTables.GetInt(2) <> 0)
        InstanceHolder195.SetValue(Me, MeshObjectAdder.AddMesh(DocumentAccess2.GetObjects(doc), InstanceHolder198.GetValue(Me)))
        meshAttributes = AttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))
        CallByName(meshAttributes, StringTable.GetString(37635), CallType.Let, StringTable.GetString(37636))
        DocumentObjects.ModifyAttributes(DocumentAccess2.GetObjects(doc), InstanceHolder196.GetValue(Me), DirectCast(meshAttributes, Rhino.DocObjects.ObjectAttributes), DataTables.GetInt(2) <> 0)

        'Find the Farthest Vertex along X
        maxX = DataTables.GetDouble(13)
        For Each meshVertex As Rhino.Geometry.Point3f In MeshVertexCollector.GetVertices(InstanceHolder198.GetValue(Me))
            If PointZReader.Read(meshVertex) > maxX Then
                maxX = PointZReader.Read(meshVertex)
                InstanceHolder100.SetValue(Me, New Rhino.Geometry.Point3d(CDbl(PointZReader.Read(meshVertex)), CDbl(PointXReader.Read(meshVertex)), DataTables.GetDouble(13)))
            End If
        Next
        InstanceHolder226.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder099.GetValue(Me)))
        box = BoundingBoxFactory.Create(InstanceHolder198.GetValue(Me), DataTables.GetInt(0) <> 0)
        Dim lengthMaxX As Double = PointXReader2.GetX(BoundingBoxCurveReader.GetMax(box))
        box = BoundingBoxFactory.Create(InstanceHolder198.GetValue(Me), DataTables.GetInt(0) <> 0)
        meshLength = lengthMaxX - PointXReader2.GetX(BoundingBoxMin.GetMin(box))
        ' This point is derived from the final X extent of the scan. For example, an extent of 260
        ' and a factor f from GetDouble(211) give (260f, GetDouble(13), 260f).
        InstanceHolder227.SetValue(Me, New Rhino.Geometry.Point3d(DataTables.GetDouble(211) * meshLength, DataTables.GetDouble(13), DataTables.GetDouble(211) * meshLength))
        InstanceHolder228.SetValue(Me, DirectCast(InstanceHolder206.GetValue(InstanceHolder198.GetValue(Me)), Rhino.Geometry.Mesh))

        'Store the Reference Points
        If SingletonHolder574.Compare(DocumentSettingsReader.GetName(settings), StringTable.GetString(37942), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Then
            InstanceHolder132.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder093.GetValue(Me)))
            InstanceHolder133.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder095.GetValue(Me)))
            InstanceHolder136.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder097.GetValue(Me)))
            InstanceHolder141.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder099.GetValue(Me)))
            InstanceHolder142.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder101.GetValue(Me)))
        End If
        ' These copies are written on every successful run. The InstanceHolder135 copy is written
        ' only when alignment is disabled, the only case in which a side point was collected.
        InstanceHolder229.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder213.GetValue(Me)))
        InstanceHolder230.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder214.GetValue(Me)))
        If If(AlignmentOptions.IsEnabled(settings), 1, 0) = DataTables.GetInt(0) Then InstanceHolder135.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder134.GetValue(Me)))
        InstanceHolder138.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder137.GetValue(Me)))
        InstanceHolder232.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder231.GetValue(Me)))
        InstanceHolder233.SetValue(Me, InstanceHolder215.GetValue(Me))
        InstanceHolder235.SetValue(Me, New Rhino.Geometry.Point3d(InstanceHolder234.GetValue(Me)))

        'Restore the Saved View
        namedViewIndex = NamedViewFinder.Find(DocumentReader.GetNamedViews(doc), StringTable.GetString(44841))
        NamedViewRestorer.Restore(DocumentReader.GetNamedViews(doc), namedViewIndex, SingletonHolder532.GetView(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
        ViewportRefresher.ZoomExtents(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(ActiveDocumentSource.GetActiveDoc()))))

        'Layers
        FlagSetter.SetVisible(LayerNameMapperD.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(LayerNameMapperD.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(SurfaceSelector2.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(SurfaceSelector2.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(SolidSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(SolidSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(TextSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(TextSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(PointSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(PointSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(LayerAccessorA.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(LayerAccessorB.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(LayerAccessorC.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(LayerAccessorD.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))

        DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
        SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
        ' The closing prompt uses the same name comparison as the opening prompt. Display redraw
        ' was switched back just before, so the final state is drawn before the method returns the
        ' GetInt(2) flag.
        If SingletonHolder574.Compare(DocumentSettingsReader.GetName(settings), StringTable.GetString(37942), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then CommandPrompt2.Show(StringTable.GetString(41689), DataTables.GetInt(0) <> 0)
        Return DataTables.GetInt(2) <> 0
    End Function

    ''' <summary>
    ''' Sets each layer changed at the start of the import with the GetInt(2) flag and commits it,
    ''' in the same order and with the same accessor pairs. The early returns for a missing slice
    ''' outline and for a default point call it; the normal end performs the same calls inline.
    ''' </summary>
    Private Sub RestoreLayerVisibility()
        FlagSetter.SetVisible(LayerNameMapperD.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(LayerNameMapperD.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(SurfaceSelector2.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(SurfaceSelector2.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(SolidSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(SolidSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(TextSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(TextSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(PointSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(PointSelector.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(LayerAccessorA.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(LayerAccessorB.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
        ObjectFlagWriter.SetVisible(LayerAccessorC.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
        ObjectSetter.CommitChanges(LayerAccessorD.GetLayer(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
    End Sub
End Class
