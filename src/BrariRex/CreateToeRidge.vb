' Builds a toe ridge on the current insert's solid. A rail curve comes from the joined edges of
' the insert's surface, with its start and direction set by the shared outline. The user picks two
' points and a depth, and the points are ordered, snapped onto that curve and used to trim a ridge
' rail. Four circular profiles are swept along that rail, capped, and joined with the insert's
' brep. A capped extrusion built from the rail curve is then subtracted, and the result replaces
' the insert's document object. Shared state is read from SingletonHolder455.GetInstance(). Flags,
' sizes and Result codes come from DataTables entries.
Imports Rhino
Imports Rhino.ApplicationSettings
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry

Namespace BrariRex
<System.Runtime.InteropServices.Guid("f5ff3127-7c37-4328-8479-45d05ca2cdbe")> _
Public Class CreateToeRidge
  Inherits Command
  Public Sub New()
    ' Rhino only creates one instance of each command class defined in a
    ' plug-in, so it is safe to store a refence in a static property.
    _instance = Me
  End Sub

  ' The only instance of this command.
  Private Shared _instance As CreateToeRidge

  ''' <summary>The only instance of the CreateToeRidge command.</summary>
  Public Shared ReadOnly Property Instance() As CreateToeRidge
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
      ' The command name is read at run time from StringTable entry 30033.
      Return StringTable.GetString(30033)
    End Get
  End Property

  Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As RunMode) As Result
    ' When IsReady, taken as 1 or 0, equals table entry 0, a not-ready notice is shown and the
    ' command returns the Result in table entry 1.
    If If(SingletonHolder471.IsReady(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0) Then
      SingletonHolder472.ShowNotReady(SingletonHolder455.GetInstance())
      Return CType(DataTables.GetInt(1), Result)
    End If

    SingletonHolder473.SetActive(SingletonHolder455.GetInstance(), DataTables.GetInt(0) <> 0)
    SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
    ' A locked attribute set stops the command with a message. The active flag and panel state set
    ' just above stay changed.
    If SingletonHolder477.IsLocked(SingletonHolder476.GetAttributes(SingletonHolder455.GetInstance())) Then
      SingletonHolder478.ShowMessage(StringTable.GetString(29849), CType(DataTables.GetInt(0), MsgBoxStyle), Nothing)
      Return CType(DataTables.GetInt(1), Result)
    End If

    SingletonHolder529.Prepare(SingletonHolder455.GetInstance(), doc)
    SingletonHolder529.Prepare(SingletonHolder455.GetInstance(), doc)
    SingletonHolder530.Initialize(SingletonHolder455.GetInstance())
    SingletonHolder533.SetActiveView(SingletonHolder531.GetViews(doc), SingletonHolder532.GetView(SingletonHolder455.GetInstance()))

    ' Only the first curve from joining the surface's edges is used as the working curve.
    Dim StartLinecrv As Curve = CurveArrayJoiner.Join(EdgeCurveExtractor.GetEdges(InsertSurfaceReader.GetSurface(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()))))(DataTables.GetInt(0))
    Dim curveParameter As Double
    ' The parameter nearest the outline curve's start point is applied to the working curve, so
    ' its start is tied to where the outline starts.
    CurveParameterFinder.ClosestPoint(StartLinecrv, PointReader.GetPoint(CurveOwnerLookup.GetCurve(SingletonHolder456.GetOutline(SingletonHolder455.GetInstance()))), curveParameter)
    ParameterSetter.Apply(StartLinecrv, curveParameter)

    Dim startTangent As Vector3d
    ' The outline's clockwise test, taken as 1 or 0, is compared with table entry 0. In one branch
    ' CurveDisposer.Apply runs when a tangent component read by VectorAxisClassifierB is above
    ' table value 13, and in the other when it is below.
    If If(CurveAnalyzer.IsClockwise(SingletonHolder456.GetOutline(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
      startTangent = CurveTangentProvider.GetTangent(StartLinecrv)
      If VectorAxisClassifierB.GetComponent(startTangent) > DataTables.GetDouble(13) Then
        CurveDisposer.Apply(StartLinecrv)
      End If
    Else
      startTangent = CurveTangentProvider.GetTangent(StartLinecrv)
      If VectorAxisClassifierB.GetComponent(startTangent) < DataTables.GetDouble(13) Then
        CurveDisposer.Apply(StartLinecrv)
      End If
    End If

    ' Snap modes come from table entry 4 for both picks. A cancelled or failed pick returns its
    ' own Result before any geometry is built.
    OsnapSettings.SetModes(CType(DataTables.GetInt(4), OsnapModes))
    Dim LinePoint1 As Point3d
    Dim getResult As Result = CommandPrompt.GetPoint(StringTable.GetString(28946), DataTables.GetInt(0) <> 0, LinePoint1)
    If getResult <> Result.Success Then Return getResult
    Dim LinePoint2 As Point3d
    getResult = CommandPrompt.GetPoint(StringTable.GetString(29010), DataTables.GetInt(0) <> 0, LinePoint2)
    If getResult <> Result.Success Then Return getResult

    Dim StartPoint As Point3d
    Dim EndPoint As Point3d
    ' The picks are ordered by Y, with the rule reversed by the outline branch. For example, with
    ' picks at Y 5 and Y 2, the first branch makes the Y 2 pick the start, and the second branch
    ' makes the Y 5 pick the start.
    If If(CurveAnalyzer.IsClockwise(SingletonHolder456.GetOutline(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
      If PointYReader2.GetY(LinePoint1) > PointYReader2.GetY(LinePoint2) Then
        StartPoint = LinePoint2
        EndPoint = LinePoint1
      Else
        StartPoint = LinePoint1
        EndPoint = LinePoint2
      End If
    Else
      If PointYReader2.GetY(LinePoint1) > PointYReader2.GetY(LinePoint2) Then
        StartPoint = LinePoint1
        EndPoint = LinePoint2
      Else
        StartPoint = LinePoint2
        EndPoint = LinePoint1
      End If
    End If

    ' The default depth is the shared scale times table value 10. It is passed to the number
    ' prompt, and a non-success result ends the command.
    Dim NPCDepth As Double = ScaleCalculator.GetScale(SingletonHolder479.GetScaleSource(SingletonHolder455.GetInstance())) * DataTables.GetDouble(10)
    getResult = SingletonHolder459.GetNumber(StringTable.GetString(28927), DataTables.GetInt(0) <> 0, NPCDepth)
    If getResult <> Result.Success Then Return getResult

    ' Both picks are moved onto the working curve. curveParameter is found again from the snapped
    ' start point, so after these lines it belongs to StartPoint and endParameter belongs to
    ' EndPoint.
    CurveParameterFinder.ClosestPoint(StartLinecrv, EndPoint, curveParameter)
    EndPoint = CurvePointEvaluator.PointAt(StartLinecrv, curveParameter)
    CurveParameterFinder.ClosestPoint(StartLinecrv, StartPoint, curveParameter)
    StartPoint = CurvePointEvaluator.PointAt(StartLinecrv, curveParameter)
    CurveParameterFinder.ClosestPoint(StartLinecrv, StartPoint, curveParameter)
    Dim endParameter As Double
    CurveParameterFinder.ClosestPoint(StartLinecrv, EndPoint, endParameter)

    ' The ridge rail is the working curve trimmed between the start and end parameters.
    Dim RidgeRail As Curve = CurveTrimmer.Trim(StartLinecrv, curveParameter, endParameter)
    ' The two profile points sit the same fraction of the rail length (table value 2) in from each
    ' end. For a rail of length 80 and fraction f, the near point is 80f from the start and the
    ' far point is 80f before the end.
    Dim NearNPCPoint As Point3d = CurveParameterPoint.PointAtLength(RidgeRail, CurveLengthCalculator.GetLength(RidgeRail) * DataTables.GetDouble(2))
    Dim nearParameter As Double
    CurveParameterFinder.ClosestPoint(StartLinecrv, NearNPCPoint, nearParameter)
    Dim FarNPCPoint As Point3d = CurveParameterPoint.PointAtLength(RidgeRail, CurveLengthCalculator.GetLength(RidgeRail) - CurveLengthCalculator.GetLength(RidgeRail) * DataTables.GetDouble(2))
    Dim farParameter As Double
    CurveParameterFinder.ClosestPoint(StartLinecrv, FarNPCPoint, farParameter)

    ' Tangents are read on the untrimmed working curve at parameters found on it. This works
    ' because the ridge rail is a piece of that curve. Only the end profiles use the fixed radius
    ' in table value 14.
    Dim tangent As Vector3d = NumberConverter.TangentAt(StartLinecrv, endParameter)
    Dim EndsideCircle As New Circle(New Plane(EndPoint, tangent), DataTables.GetDouble(14))
    tangent = NumberConverter.TangentAt(StartLinecrv, farParameter)
    Dim FarNPCCircle As New Circle(New Plane(FarNPCPoint, tangent), NPCDepth)
    tangent = NumberConverter.TangentAt(StartLinecrv, nearParameter)
    Dim NearNPCCircle As New Circle(New Plane(NearNPCPoint, tangent), NPCDepth)
    tangent = NumberConverter.TangentAt(StartLinecrv, curveParameter)
    Dim StartsideCircle As New Circle(New Plane(StartPoint, tangent), DataTables.GetDouble(14))

    Dim TreadDepthSweep1 As New SweepOneRail
    SweepToleranceSetter.Apply(TreadDepthSweep1, ToleranceProvider.GetTolerance(doc))
    SweepClosedSetter.Apply(TreadDepthSweep1, DataTables.GetInt(0) <> 0)
    SweepAngleToleranceSetter.Apply(TreadDepthSweep1, ToleranceProvider2.GetTolerance(doc))
    SweepFrameSetter.Apply(TreadDepthSweep1)

    Dim ridgeRailNurbs As NurbsCurve = CurveConverter4.ToNurbs(RidgeRail)
    ' The four profiles go into an array sized by table entry 5, in rail order: start, near, far,
    ' end. The sweep settings match those in the crest command, and only the first sweep brep is
    ' capped and kept.
    Dim shapes As Curve() = New Curve(DataTables.GetInt(5) - 1) {}
    shapes(DataTables.GetInt(0)) = CircleConverter.ToCurve(StartsideCircle)
    shapes(DataTables.GetInt(2)) = CircleConverter.ToCurve(NearNPCCircle)
    shapes(DataTables.GetInt(4)) = CircleConverter.ToCurve(FarNPCCircle)
    shapes(DataTables.GetInt(1)) = CircleConverter.ToCurve(EndsideCircle)
    Dim crv As Brep = SweepRunner.Perform(TreadDepthSweep1, ridgeRailNurbs, shapes)(DataTables.GetInt(0))
    Dim crva As Brep = BrepCapper.Cap(crv, DataTables.GetDouble(16))

    ' The cutter is a curve built from the working curve and world XY. It is extruded along Z by
    ' table value 20, moved along Z by table value 51, and capped.
    Dim StairUnderCurve As Curve = CurveFactory.Create(StartLinecrv, PlaneFactory2.GetWorldXY())
    Dim Extrusion1 As Brep = BrepSelector2.Select(SurfaceExtruder.Extrude(StairUnderCurve, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(20))))
    SurfaceSetter.Translate(Extrusion1, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(51)))
    Dim geo As Brep = BrepCapper.Cap(Extrusion1, DataTables.GetDouble(16))

    Dim EndwithNormal As Line

    ' The probe point's X is the shared scale divided by table value 56, placed relative to the
    ' insert's brep. Each nearby face whose normal is more than table value 13 from the
    ' NullVectorSource vector flips the insert brep, once per matching face.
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
      ' The Finally block disposes each face enumerator even if a face call throws.
      If treadFaces IsNot Nothing Then ComponentDisposer.Dispose(treadFaces)
    End Try

    ' The ridge sweep gets a probe from table values 12 and 13. It is flipped when a nearby face's
    ' normal is within table value 13 of the DefaultPlaneFactory vector.
    Dim RightPoint As New Point3d(DataTables.GetDouble(12), DataTables.GetDouble(13), DataTables.GetDouble(13))
    RightPoint = PointOffsetter.Offset(crva, RightPoint)
    Dim ridgeU As Double, ridgeV As Double
    Dim ridgeFaces As IEnumerator(Of BrepFace) = Nothing
    Try
      ridgeFaces = FaceEnumeratorFactory.Create(BrepFaceListReader.GetFaces(crva))
      While EnumeratorMoveNext.MoveNext(ridgeFaces)
        Dim StairNosingFace As BrepFace = FaceEnumeratorCurrent.GetCurrent(ridgeFaces)
        SurfaceClosestPointSetter.ClosestPoint(StairNosingFace, RightPoint, ridgeU, ridgeV)
        Dim ClosePoint As Point3d = SurfacePointEvaluator.PointAt(StairNosingFace, ridgeU, ridgeV)
        EndwithNormal = New Line(RightPoint, ClosePoint)
        If LineLengthCalculator.GetLength(EndwithNormal) < DataTables.GetDouble(14) Then
          Dim NormalVector As Vector3d = VectorOps.NormalAt(StairNosingFace, ridgeU, ridgeV)
          If VectorAngleCalculator.GetAngle(NormalVector, DefaultPlaneFactory.GetVector()) < DataTables.GetDouble(13) Then
            BrepFlipper.Flip(crva)
          End If
        End If
      End While
    Finally
      If ridgeFaces IsNot Nothing Then ComponentDisposer.Dispose(ridgeFaces)
    End Try

    ' The cutter gets the same probe and flip test, so its orientation is set before it is used in
    ' the difference.
    Dim LeftPoint As New Point3d(DataTables.GetDouble(12), DataTables.GetDouble(13), DataTables.GetDouble(13))
    LeftPoint = PointOffsetter.Offset(geo, LeftPoint)
    Dim baseU As Double, baseV As Double
    Dim baseFaces As IEnumerator(Of BrepFace) = Nothing
    Try
      baseFaces = FaceEnumeratorFactory.Create(BrepFaceListReader.GetFaces(geo))
      While EnumeratorMoveNext.MoveNext(baseFaces)
        Dim StairStartLineFace As BrepFace = FaceEnumeratorCurrent.GetCurrent(baseFaces)
        SurfaceClosestPointSetter.ClosestPoint(StairStartLineFace, LeftPoint, baseU, baseV)
        Dim ClosePoint As Point3d = SurfacePointEvaluator.PointAt(StairStartLineFace, baseU, baseV)
        EndwithNormal = New Line(LeftPoint, ClosePoint)
        If LineLengthCalculator.GetLength(EndwithNormal) < DataTables.GetDouble(14) Then
          Dim NormalVector As Vector3d = VectorOps.NormalAt(StairStartLineFace, baseU, baseV)
          If VectorAngleCalculator.GetAngle(NormalVector, DefaultPlaneFactory.GetVector()) < DataTables.GetDouble(13) Then
            BrepFlipper.Flip(geo)
          End If
        End If
      End While
    Finally
      If baseFaces IsNot Nothing Then ComponentDisposer.Dispose(baseFaces)
    End Try

    ' The ridge and insert brep are joined at tolerance table value 16, the first result is kept,
    ' and the orientation test is repeated on it.
    Dim StairObjectGroup4 As Brep() = New Brep(DataTables.GetInt(4) - 1) {}
    StairObjectGroup4(DataTables.GetInt(0)) = crva
    StairObjectGroup4(DataTables.GetInt(2)) = ObjectKeyFinder.GetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()))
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

    Dim TargetInsert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
    ' The difference takes the joined solid as the kept set and the cutter as the cut set, at
    ' tolerance table value 10. Only its first result is written back to the insert.
    Dim keepBreps As Brep() = New Brep(DataTables.GetInt(2) - 1) {}
    keepBreps(DataTables.GetInt(0)) = Solids4
    Dim cutBreps As Brep() = New Brep(DataTables.GetInt(2) - 1) {}
    cutBreps(DataTables.GetInt(0)) = geo
    InsertBrepWriter.SetBrep(TargetInsert, BrepDifference.Compute(keepBreps, cutBreps, DataTables.GetDouble(10))(DataTables.GetInt(0)))

    ' The old object is deleted by the insert's current id before the new brep is added and its id
    ' stored, so the delete must come first.
    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), LayerFinder.GetObjectId(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0)
    ObjectReplacer.SetObjectId(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()), MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), ObjectKeyFinder.GetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())), CType(AttributeBuilder.Build(SingletonHolder476.GetAttributes(SingletonHolder455.GetInstance())), ObjectAttributes)))

    ' Flag entry 2 is applied to display refresh, then the views are redrawn before the Result in
    ' table entry 0 is returned.
    DisplayRefresher.SetEnabled(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
    SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))

    Return CType(DataTables.GetInt(0), Result)
  End Function

End Class
End Namespace
