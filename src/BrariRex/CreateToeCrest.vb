' Builds a toe crest on the current insert's solid. The command checks the plug-in state held by
' SingletonHolder455.GetInstance(), points that instance's view at the world origin, and reads a
' start curve and an end curve as the last document object after each of two prompts. It deletes
' both, projects them onto the insert's brep, and sweeps circular profiles along the two projected
' rails. The capped sweeps are joined with the insert's brep, and the joined solid replaces the
' insert's document object. Return codes, flags and sizes all come from DataTables and StringTable
' lookups, so these tables must hold the expected entries.
Imports Rhino
Imports Rhino.ApplicationSettings
Imports Rhino.Commands
Imports Rhino.Display
Imports Rhino.DocObjects
Imports Rhino.Geometry

Namespace BrariRex
''' <summary>
''' The Guid attribute gives Rhino a fixed id for this command. ScriptRunner style is the
''' RhinoCommon style a command needs when it runs other commands through scripts while it is
''' active.
''' </summary>
<System.Runtime.InteropServices.Guid("3f5dda81-4bd0-4e3c-8161-09bb068fbb52")> _
<CommandStyle(Style.ScriptRunner)> _
Public Class CreateToeCrest
  Inherits Command
  Public Sub New()
    ' Rhino only creates one instance of each command class defined in a
    ' plug-in, so it is safe to store a refence in a static property.
    _instance = Me
  End Sub

  ' The only instance of this command.
  Private Shared _instance As CreateToeCrest

  ''' <summary>The only instance of the CreateToeCrest command.</summary>
  Public Shared ReadOnly Property Instance() As CreateToeCrest
    Get
      Return _instance
    End Get
  End Property

  ' Returns the unique command name.
  ' If you try to load two plugins with the same command name,
  ' Rhino will use the first plugin that registers the command name.
  ' If an unknown command name is called, Rhino will search all 
  ' installed plug-in for a matching command name and automatically
  ' load the plug-in.
  Public Overrides ReadOnly Property EnglishName() As String
    Get
      ' The command name is read at run time from StringTable entry 30022, so changing that entry
      ' renames the command.
      Return StringTable.GetString(30022)
    End Get
  End Property

  ''' <summary>
  ''' Every Result this function returns is cast from a DataTables integer. Entry 1 is used on each
  ''' early exit and entry 0 on the normal end.
  ''' </summary>
  Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
    ' IsReady is turned into 1 or 0 and compared with table entry 0. When they match, a not-ready
    ' notice is shown and nothing else is touched.
    If If(SingletonHolder471.IsReady(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0) Then
      SingletonHolder472.ShowNotReady(SingletonHolder455.GetInstance())
      Return CType(DataTables.GetInt(1), Result)
    End If

    ' The active flag and the panel's enabled state are set before the lock test. A locked
    ' attribute set therefore still leaves both changed when the command exits with a message.
    SingletonHolder473.SetActive(SingletonHolder455.GetInstance(), DataTables.GetInt(0) <> 0)
    SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
    If SingletonHolder477.IsLocked(SingletonHolder476.GetAttributes(SingletonHolder455.GetInstance())) Then
      SingletonHolder478.ShowMessage(StringTable.GetString(29856), CType(DataTables.GetInt(0), MsgBoxStyle), Nothing)
      Return CType(DataTables.GetInt(1), Result)
    End If

    ' Prepare and Initialize must run before the shared view is read. The view is made active,
    ' maximized, annotated with its name and a table string, then activated and maximized again
    ' against this document's views.
    SingletonHolder529.Prepare(SingletonHolder455.GetInstance(), doc)
    SingletonHolder530.Initialize(SingletonHolder455.GetInstance())
    SingletonHolder533.SetActiveView(SingletonHolder531.GetViews(doc), SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
    SingletonHolder534.SetMode(SingletonHolder455.GetInstance(), DataTables.GetInt(0) <> 0)
    ViewportBinder.Maximize(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(ActiveDocumentSource.GetActiveDoc())), DataTables.GetInt(2) <> 0)
    ViewAnnotator.Annotate(DocumentReader.Read(doc), StringTable.GetString(29898), ViewportTools.GetName(SingletonHolder532.GetView(SingletonHolder455.GetInstance())))
    SingletonHolder533.SetActiveView(SingletonHolder531.GetViews(doc), SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
    ViewportBinder.Maximize(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc)), DataTables.GetInt(2) <> 0)

    ' The camera is aimed at the origin of world XY. The direction's X comes from table entry 9,
    ' and its Y and Z come from entry 13.
    Dim viewport As RhinoViewport = ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetInstance()))
    Dim basePlane As Plane = PlaneFactory2.GetWorldXY()
    Dim cameraTarget As Point3d = PointFactory2.GetOrigin(basePlane)
    Dim cameraDirection As New Vector3d(DataTables.GetDouble(9), DataTables.GetDouble(13), DataTables.GetDouble(13))
    basePlane = PlaneFactory2.GetWorldXY()
    ' The view is set to the plan view of the plane through the world origin spanned by a direction
    ' built from table values and the world Y axis.
    ViewportConfigurator.SetCamera(viewport, cameraTarget, cameraDirection, NormalCalc.GetNormal(basePlane), DataTables.GetInt(2) <> 0)
    ' The refresh goes to the active view's viewport, which the two SetActiveView calls above have
    ' set to the shared view.
    ViewportRefresher.Refresh(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))))

    Dim activeView As RhinoView = ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))
    ' With no active view, the test value is table entry 0 itself. Otherwise it is 1 when the
    ' viewport's visibility flag, taken as 1 or 0, equals entry 0. The commit and redraw run only
    ' when the test value is nonzero.
    If If(activeView Is Nothing, DataTables.GetInt(0), If(If(ViewportVisibility.IsVisible(ViewHandleResolver.GetViewport(activeView)), 1, 0) = DataTables.GetInt(0), 1, 0)) <> 0 Then
      ViewportCommit.Commit(ViewHandleResolver.GetViewport(activeView), DataTables.GetInt(2) <> 0)
      ViewRedraw.Redraw(activeView)
    End If

    ' The object snap modes are set from table entry 0 before the first prompt and from entry 4
    ' before the second, so each prompt runs under its own snap setting.
    OsnapSettings.SetModes(CType(DataTables.GetInt(0), OsnapModes))
    ' Display refresh is set with flag entry 2 before the prompts and entry 0 after them. Flag
    ' entry 2 is set again on both the empty-projection exit and the normal end.
    DisplayRefresher.SetEnabled(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
    CommandPrompt2.SetPrompt(StringTable.GetString(29740), DataTables.GetInt(2) <> 0)
    ' The start curve is taken as the last object in the document after the prompt call, found
    ' again by id. TryCast gives Nothing when that object's geometry is not a Curve.
    Dim startLineId As Guid = ObjectIdGetter.GetId(DocumentObjectLookup.GetLast(DocumentAccess2.GetObjects(doc)))
    Dim startLine As Curve = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), startLineId)), Curve)
    ' The same last-object lookup is repeated after the second prompt, so the end curve must be
    ' the object added after the start curve.
    OsnapSettings.SetModes(CType(DataTables.GetInt(4), OsnapModes))
    CommandPrompt2.SetPrompt(StringTable.GetString(29809), DataTables.GetInt(2) <> 0)
    Dim endLineId As Guid = ObjectIdGetter.GetId(DocumentObjectLookup.GetLast(DocumentAccess2.GetObjects(doc)))
    Dim endLine As Curve = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), endLineId)), Curve)
    DisplayRefresher.SetEnabled(SingletonHolder531.GetViews(doc), DataTables.GetInt(0) <> 0)

    ' Both guide objects are removed from the document once their geometry has been read. Only the
    ' projected rails go on into the build.
    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), startLineId, DataTables.GetInt(2) <> 0)
    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), endLineId, DataTables.GetInt(2) <> 0)

    ' Only one entry of the projection result is kept. A line that misses the insert gives an
    ' empty array; the command then sets display refresh back and ends.
    Dim startRails As Curve() = CurveProjector.Project(startLine, BrepConverter.ToBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())), NullVectorSource.GetVector(), DataTables.GetDouble(16))
    Dim endRails As Curve() = CurveProjector.Project(endLine, BrepConverter.ToBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())), NullVectorSource.GetVector(), DataTables.GetDouble(16))
    If startRails.Length = 0 OrElse endRails.Length = 0 Then
      DisplayRefresher.SetEnabled(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
      Return CType(DataTables.GetInt(1), Result)
    End If
    ' The rail is read at the index stored in table entry 0. The length test above keeps this
    ' index from being used on an empty array.
    Dim startRail As Curve = startRails(DataTables.GetInt(0))
    Dim endRail As Curve = endRails(DataTables.GetInt(0))
    ' When the angle between the end rail's tangent and the DefaultPlaneFactory vector is under
    ' table value 13, CurveDisposer.Apply is run on that rail. The circles below then use the rail
    ' as it stands after that call.
    If VectorAngleCalculator.GetAngle(CurveTangentProvider.GetTangent(endRail), DefaultPlaneFactory.GetVector()) < DataTables.GetDouble(13) Then
      CurveDisposer.Apply(endRail)
    End If

    ' NPCDepth is the shared scale times table value 10. It is the radius of the circle at the end
    ' rail's start, and, times table value 4, of the middle circle on the start rail.
    Dim NPCDepth As Double = ScaleCalculator.GetScale(SingletonHolder479.GetScaleSource(SingletonHolder455.GetInstance())) * DataTables.GetDouble(10)

    Dim endStartParameter As Double
    ' Each profile circle is built the same way. The parameter nearest the chosen point gives the
    ' rail tangent there, and the circle lies in the plane normal to that tangent. For example, a
    ' rail running along X at that point gives a circle in a YZ plane centred on the point.
    CurveParameterFinder.ClosestPoint(endRail, PointReader.GetPoint(endRail), endStartParameter)
    Dim tangent As Vector3d = NumberConverter.TangentAt(endRail, endStartParameter)
    Dim EndsideStartCircle As New Circle(New Plane(PointReader.GetPoint(endRail), tangent), NPCDepth)

    Dim endEndParameter As Double
    CurveParameterFinder.ClosestPoint(endRail, AnchorPointReader.GetPoint(endRail), endEndParameter)
    tangent = NumberConverter.TangentAt(endRail, endEndParameter)
    ' The circles at rail ends other than the end rail's start all use the fixed radius in table
    ' value 14, not NPCDepth.
    Dim EndsideEndCircle As New Circle(New Plane(AnchorPointReader.GetPoint(endRail), tangent), DataTables.GetDouble(14))

    Dim startStartParameter As Double
    CurveParameterFinder.ClosestPoint(startRail, PointReader.GetPoint(startRail), startStartParameter)
    tangent = NumberConverter.TangentAt(startRail, startStartParameter)
    Dim StartsideStartCircle As New Circle(New Plane(PointReader.GetPoint(startRail), tangent), DataTables.GetDouble(14))

    Dim startMiddleParameter As Double
    ' The middle profile is centred on the end rail's start point but oriented by the start rail's
    ' tangent at the nearest parameter. The start sweep therefore bulges where the end rail
    ' begins.
    CurveParameterFinder.ClosestPoint(startRail, PointReader.GetPoint(endRail), startMiddleParameter)
    tangent = NumberConverter.TangentAt(startRail, startMiddleParameter)
    Dim StartsideNPCCircle As New Circle(New Plane(PointReader.GetPoint(endRail), tangent), NPCDepth * DataTables.GetDouble(4))

    Dim startEndParameter As Double
    CurveParameterFinder.ClosestPoint(startRail, AnchorPointReader.GetPoint(startRail), startEndParameter)
    tangent = NumberConverter.TangentAt(startRail, startEndParameter)
    Dim StartsideEndCircle As New Circle(New Plane(AnchorPointReader.GetPoint(startRail), tangent), DataTables.GetDouble(14))

    ' One SweepOneRail object carries the document's tolerance, angle tolerance, closed flag and
    ' frame setting, and is reused for both sweeps.
    Dim TreadDepthSweep1 As New SweepOneRail
    SweepToleranceSetter.Apply(TreadDepthSweep1, ToleranceProvider.GetTolerance(doc))
    SweepClosedSetter.Apply(TreadDepthSweep1, DataTables.GetInt(0) <> 0)
    SweepAngleToleranceSetter.Apply(TreadDepthSweep1, ToleranceProvider2.GetTolerance(doc))
    SweepFrameSetter.Apply(TreadDepthSweep1)

    Dim startRailNurbs As NurbsCurve = CurveConverter4.ToNurbs(startRail)
    ' The array length is table entry 1, and the profiles go in at table-entry indexes in rail
    ' order: start, middle, end. Only the first brep of the sweep result is kept, then capped at
    ' tolerance table value 16.
    Dim startShapes As Curve() = New Curve(DataTables.GetInt(1) - 1) {}
    startShapes(DataTables.GetInt(0)) = CircleConverter.ToCurve(StartsideStartCircle)
    startShapes(DataTables.GetInt(2)) = CircleConverter.ToCurve(StartsideNPCCircle)
    startShapes(DataTables.GetInt(4)) = CircleConverter.ToCurve(StartsideEndCircle)
    Dim startSweep As Brep = SweepRunner.Perform(TreadDepthSweep1, startRailNurbs, startShapes)(DataTables.GetInt(0))
    Dim StartLineCrv As Brep = BrepCapper.Cap(startSweep, DataTables.GetDouble(16))

    Dim endRailNurbs As NurbsCurve = CurveConverter4.ToNurbs(endRail)
    ' The end sweep takes two profiles, sized by table entry 4, in the same start-to-end order.
    Dim endShapes As Curve() = New Curve(DataTables.GetInt(4) - 1) {}
    endShapes(DataTables.GetInt(0)) = CircleConverter.ToCurve(EndsideStartCircle)
    endShapes(DataTables.GetInt(2)) = CircleConverter.ToCurve(EndsideEndCircle)
    Dim endSweep As Brep = SweepRunner.Perform(TreadDepthSweep1, endRailNurbs, endShapes)(DataTables.GetInt(0))
    Dim EndLinecrv As Brep = BrepCapper.Cap(endSweep, DataTables.GetDouble(16))

    ' EndwithNormal is only used to measure how far a probe point lies from each face in the four
    ' orientation loops below.
    Dim EndwithNormal As Line

    ' The probe point's X is the shared scale divided by table value 56, and PointOffsetter then
    ' places it relative to the insert's brep. Each face close enough to it (under table value 14)
    ' has its normal tested. When the angle to the NullVectorSource vector exceeds table value 13,
    ' the insert's brep is flipped. Each matching face flips it again, so an even number of
    ' matches leaves it as before.
    Dim StartLeftPoint As New Point3d(ScaleCalculator.GetScale(SingletonHolder479.GetScaleSource(SingletonHolder455.GetInstance())) / DataTables.GetDouble(56), DataTables.GetDouble(13), DataTables.GetDouble(13))
    StartLeftPoint = PointOffsetter.Offset(InsertBrepReader.GetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())), StartLeftPoint)
    Dim treadU As Double, treadV As Double
    Dim treadFaces As IEnumerator(Of BrepFace) = Nothing
    Try
      treadFaces = FaceEnumeratorFactory.Create(BrepFaceListReader.GetFaces(ObjectKeyFinder.GetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()))))
      While EnumeratorMoveNext.MoveNext(treadFaces)
        Dim StairDepthFace As BrepFace = FaceEnumeratorCurrent.GetCurrent(treadFaces)
        SurfaceClosestPointSetter.ClosestPoint(StairDepthFace, StartLeftPoint, treadU, treadV)
        Dim ClosePoint As Point3d = SurfacePointEvaluator.PointAt(StairDepthFace, treadU, treadV)
        EndwithNormal = New Line(StartLeftPoint, ClosePoint)
        If LineLengthCalculator.GetLength(EndwithNormal) < DataTables.GetDouble(14) Then
          Dim NormalVector As Vector3d = VectorOps.NormalAt(StairDepthFace, treadU, treadV)
          If VectorAngleCalculator.GetAngle(NormalVector, NullVectorSource.GetVector()) > DataTables.GetDouble(13) Then
            BrepFlipper.Flip(ObjectKeyFinder.GetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())))
          End If
        End If
      End While
    Finally
      ' The Finally block disposes the enumerator even when a face call throws partway through the
      ' loop.
      If treadFaces IsNot Nothing Then ComponentDisposer.Dispose(treadFaces)
    End Try

    ' The end sweep uses a probe placed from table values 12 and 13. Here a flip happens when the
    ' normal's angle to the DefaultPlaneFactory vector is under table value 13.
    Dim RightPoint As New Point3d(DataTables.GetDouble(12), DataTables.GetDouble(13), DataTables.GetDouble(13))
    RightPoint = PointOffsetter.Offset(EndLinecrv, RightPoint)
    Dim endU As Double, endV As Double
    Dim endFaces As IEnumerator(Of BrepFace) = Nothing
    Try
      endFaces = FaceEnumeratorFactory.Create(BrepFaceListReader.GetFaces(EndLinecrv))
      While EnumeratorMoveNext.MoveNext(endFaces)
        Dim StairNosingFace As BrepFace = FaceEnumeratorCurrent.GetCurrent(endFaces)
        SurfaceClosestPointSetter.ClosestPoint(StairNosingFace, RightPoint, endU, endV)
        Dim ClosePoint As Point3d = SurfacePointEvaluator.PointAt(StairNosingFace, endU, endV)
        EndwithNormal = New Line(RightPoint, ClosePoint)
        If LineLengthCalculator.GetLength(EndwithNormal) < DataTables.GetDouble(14) Then
          Dim NormalVector As Vector3d = VectorOps.NormalAt(StairNosingFace, endU, endV)
          If VectorAngleCalculator.GetAngle(NormalVector, DefaultPlaneFactory.GetVector()) < DataTables.GetDouble(13) Then
            BrepFlipper.Flip(EndLinecrv)
          End If
        End If
      End While
    Finally
      If endFaces IsNot Nothing Then ComponentDisposer.Dispose(endFaces)
    End Try

    ' The start sweep gets the same probe and angle test as the end sweep, applied to its own
    ' faces.
    Dim LeftPoint As New Point3d(DataTables.GetDouble(12), DataTables.GetDouble(13), DataTables.GetDouble(13))
    LeftPoint = PointOffsetter.Offset(StartLineCrv, LeftPoint)
    Dim startU As Double, startV As Double
    Dim startFaces As IEnumerator(Of BrepFace) = Nothing
    Try
      startFaces = FaceEnumeratorFactory.Create(BrepFaceListReader.GetFaces(StartLineCrv))
      While EnumeratorMoveNext.MoveNext(startFaces)
        Dim StairStartLineFace As BrepFace = FaceEnumeratorCurrent.GetCurrent(startFaces)
        SurfaceClosestPointSetter.ClosestPoint(StairStartLineFace, LeftPoint, startU, startV)
        Dim ClosePoint As Point3d = SurfacePointEvaluator.PointAt(StairStartLineFace, startU, startV)
        EndwithNormal = New Line(LeftPoint, ClosePoint)
        If LineLengthCalculator.GetLength(EndwithNormal) < DataTables.GetDouble(14) Then
          Dim NormalVector As Vector3d = VectorOps.NormalAt(StairStartLineFace, startU, startV)
          If VectorAngleCalculator.GetAngle(NormalVector, DefaultPlaneFactory.GetVector()) < DataTables.GetDouble(13) Then
            BrepFlipper.Flip(StartLineCrv)
          End If
        End If
      End While
    Finally
      If startFaces IsNot Nothing Then ComponentDisposer.Dispose(startFaces)
    End Try

    ' The start sweep, end sweep and insert brep are joined at tolerance table value 16, and only
    ' the first joined brep is kept. The orientation test below is then repeated on that result.
    Dim StairObjectGroup4 As Brep() = New Brep(DataTables.GetInt(1) - 1) {}
    StairObjectGroup4(DataTables.GetInt(0)) = StartLineCrv
    StairObjectGroup4(DataTables.GetInt(2)) = EndLinecrv
    StairObjectGroup4(DataTables.GetInt(4)) = ObjectKeyFinder.GetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()))
    Dim Solids4 As Brep = BrepJoiner.Join(StairObjectGroup4, DataTables.GetDouble(16))(DataTables.GetInt(0))

    Dim LeftHeadRoomPoint As New Point3d(ScaleCalculator.GetScale(SingletonHolder479.GetScaleSource(SingletonHolder455.GetInstance())) / DataTables.GetDouble(56), DataTables.GetDouble(13), DataTables.GetDouble(13))
    LeftHeadRoomPoint = PointOffsetter.Offset(InsertBrepReader.GetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())), LeftHeadRoomPoint)
    Dim solidU As Double, solidV As Double
    Dim solidFaces As IEnumerator(Of BrepFace) = Nothing
    Try
      solidFaces = FaceEnumeratorFactory.Create(BrepFaceListReader.GetFaces(Solids4))
      While EnumeratorMoveNext.MoveNext(solidFaces)
        Dim StairDepthFace As BrepFace = FaceEnumeratorCurrent.GetCurrent(solidFaces)
        SurfaceClosestPointSetter.ClosestPoint(StairDepthFace, LeftHeadRoomPoint, solidU, solidV)
        Dim ClosePoint As Point3d = SurfacePointEvaluator.PointAt(StairDepthFace, solidU, solidV)
        EndwithNormal = New Line(LeftHeadRoomPoint, ClosePoint)
        If LineLengthCalculator.GetLength(EndwithNormal) < DataTables.GetDouble(14) Then
          Dim NormalVector As Vector3d = VectorOps.NormalAt(StairDepthFace, solidU, solidV)
          If VectorAngleCalculator.GetAngle(NormalVector, NullVectorSource.GetVector()) > DataTables.GetDouble(13) Then
            BrepFlipper.Flip(Solids4)
          End If
        End If
      End While
    Finally
      If solidFaces IsNot Nothing Then ComponentDisposer.Dispose(solidFaces)
    End Try

    ' The old document object is deleted by the id still stored on the insert before the new brep
    ' is added. SetObjectId then replaces that id, so the order of these three calls matters.
    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), LayerFinder.GetObjectId(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
    InsertBrepWriter.SetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()), Solids4)
    ObjectReplacer.SetObjectId(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()), MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), ObjectKeyFinder.GetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())), CType(AttributeBuilder.Build(SingletonHolder476.GetAttributes(SingletonHolder455.GetInstance())), ObjectAttributes)))

    ' The active view is read again after the document change. The viewport mark follows the same
    ' zero/nonzero test pattern as the commit step above.
    activeView = ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))
    If If(activeView Is Nothing, DataTables.GetInt(0), If(If(ViewportChecker.IsChecked(ViewHandleResolver.GetViewport(activeView)), 1, 0) = DataTables.GetInt(0), 1, 0)) <> 0 Then
      ViewportMarker.Mark(ViewHandleResolver.GetViewport(activeView), DataTables.GetInt(2) <> 0, DataTables.GetDouble(64))
    End If

    ' Flag entry 2 is applied to display refresh before the final redraw, matching the early-exit
    ' path.
    DisplayRefresher.SetEnabled(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
    SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))

    Return CType(DataTables.GetInt(0), Result)
  End Function

End Class
End Namespace
