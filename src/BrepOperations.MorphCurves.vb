' Builds Rhino geometry in four ways: a blend curve between two closed outlines, a brep whose U
' and V counts may be swapped depending on the direction it faces, a layer change on an existing
' object, and results from Rhino command scripts run on temporary document objects. The
' script-based functions share one pattern. They add temporary objects, run a script, take the
' document's most recently added object as the output and then delete the temporaries, so they
' depend on the command adding its result last.
Option Strict Off
Option Explicit On

Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry

Partial Module BrepOperations
    Public Function MorphCurves(ByVal curveA As Curve, ByVal curveB As Curve, ByVal ratio As Double) As Curve
        '2つのカーブを指定した比率でつなぐ中間形状を作成する
        If curveA Is Nothing OrElse curveB Is Nothing Then Return Nothing
        ' The ratio is clamped between two table values as Max(lower, Min(upper, ratio)), so a
        ' ratio outside that range snaps to the nearer bound before any blending.
        ratio = Interpolation.Max(DataTables.GetDouble(13), Multiplier.Min(DataTables.GetDouble(21), ratio))

        ' The NURBS forms are the ones edited in place below (closed, re-seamed, reversed); if
        ' either conversion yields Nothing, the function returns Nothing.
        Dim rcA As NurbsCurve = CurveConverter4.ToNurbsCurve(curveA)
        Dim rcB As NurbsCurve = CurveConverter4.ToNurbsCurve(curveB)
        If rcA Is Nothing OrElse rcB Is Nothing Then Return Nothing

        ' Open outlines are closed first so that both curves can be treated as loops when their
        ' seams are aligned and when the last sample is joined back to the first.
        If Not GeometryChecks.IsClosed(rcA) Then CurveDirectionSetter.MakeClosed(rcA, DataTables.GetDouble(16))
        If Not GeometryChecks.IsClosed(rcB) Then CurveDirectionSetter.MakeClosed(rcB, DataTables.GetDouble(16))

        '開始点を合わせる
        Dim seam As Double = DataTables.GetDouble(13)
        ' The seam variable is the out parameter of the closest-point search; if the search fails,
        ' B's seam stays where it was and sample 0 of the two curves may not correspond.
        If CurveParameterFinder.ClosestPoint(rcB, PointReader.PointAtStart(rcA), seam) Then ParameterSetter.ChangeClosedCurveSeam(rcB, seam)

        '向きをそろえる
        Dim domainA As Interval = DomainProvider.Domain(rcA)
        ' Reverses B when its quarter point lies nearer A's three-quarter point than A's quarter
        ' point, so the index-paired samples below run the same way round both outlines.
        Dim domainB As Interval = DomainProvider.Domain(rcB)
        Dim quarterB As Point3d = CurvePointEvaluator.PointAt(rcB, domainB.ParameterAt(0.25))
        If ControlPointFinder.DistanceTo(quarterB, CurvePointEvaluator.PointAt(rcA, domainA.ParameterAt(0.75))) < ControlPointFinder.DistanceTo(quarterB, CurvePointEvaluator.PointAt(rcA, domainA.ParameterAt(0.25))) Then CurveDisposer.Reverse(rcB)

        'カーブの制御点の数の多い方
        Dim count As Integer = CurveDivider.Max(CurveIndexCalculator.Count(ControlPointSelector.Points(rcA)), CurveIndexCalculator.Count(ControlPointSelector.Points(rcB)))
        ' The sample count is the larger control-point count, with at least 4; for example,
        ' outlines with 5 and 9 control points are both sampled 9 times.
        If count < 4 Then count = 4
        ' Both parameter arrays are read at indices 0 to count-1 in the loop, so each must hold at
        ' least count entries; Nothing from either ends the function with Nothing.
        Dim tap1 As Double() = Holder143.DivideParameters(rcA, count, True)
        Dim tap2 As Double() = Holder143.DivideParameters(rcB, count, True)
        If tap1 Is Nothing OrElse tap2 Is Nothing Then Return Nothing

        Dim points As List(Of Point3d) = PointListFactory.Create()
        Dim source, target, point As Point3d
        For i As Integer = 0 To count - 1
            source = CurvePointEvaluator.PointAt(rcA, tap1(i))
            target = CurvePointEvaluator.PointAt(rcB, tap2(i))
            ' Each coordinate is source + (target - source) * ratio; for example, x values 0 and
            ' 10 with ratio 0.3 give 3.
            point = New Point3d( _
                PointXReader2.X(source) + (PointXReader2.X(target) - PointXReader2.X(source)) * ratio, _
                PointYReader2.Y(source) + (PointYReader2.Y(target) - PointYReader2.Y(source)) * ratio, _
                CoordinateZ.Z(source) + (CoordinateZ.Z(target) - CoordinateZ.Z(source)) * ratio)
            ListAppender.Add(points, point)
        Next
        ' Appending the first blended point again makes the point list end where it began, so the
        ' curve built from it closes.
        If ListCounter.Count(points) > 2 Then ListAppender.Add(points, ListAccessor.Item(points, 0))
        Return CurveJoiner.Create(True, 3, points)
    End Function

    ''' <summary>
    ''' Only the first four flags are passed on, so the flags array must have at least four entries.
    ''' countU and countV are rounded and then converted to Integer.
    ''' </summary>
    Public Function BuildMorphSurface(ByVal geometries As GeometryBase(), ByVal targetSurface As Surface, ByVal countU As Double, ByVal countV As Double, ByVal optionA As Boolean, ByVal optionB As Boolean, ByVal valueA As Double, ByVal valueB As Double, ByVal valueC As Double, ByVal flags As Boolean(), ByVal factor As Double) As Object
        Dim result As Brep = BrepBuilder.Build(geometries, targetSurface, CInt(SingletonHolder465.Round(countU)), CInt(SingletonHolder465.Round(countV)), optionA, optionB, valueA, valueB, valueC, New Boolean() {flags(0), flags(1), flags(2), flags(3)}, factor)

        ' The first build must produce a brep with at least one face, because that face's domains
        ' and frame decide whether the build is repeated.
        Dim domainU As Interval = SurfaceDomain.Domain(FaceExtractor.Item(BrepAccess.Faces(result), 0), 0)
        Dim domainV As Interval = SurfaceDomain.Domain(FaceExtractor.Item(BrepAccess.Faces(result), 0), 1)
        Dim frame As Plane
        ' The frame is taken at parameters formed by dividing each domain's end sum by a table
        ' value.
        SurfaceTrimmer.FrameAt(FaceExtractor.Item(BrepAccess.Faces(result), 0), (IntervalAccessor.Item(domainU, 0) + IntervalAccessor.Item(domainU, 1)) / DataTables.GetDouble(1), (IntervalAccessor.Item(domainV, 0) + IntervalAccessor.Item(domainV, 1)) / DataTables.GetDouble(1), frame)

        Dim axis As Vector3d = PlaneAxisGetter.Normal(frame)
        Dim componentX As Double = AbsoluteDistanceProvider.Abs(VectorAxisClassifierA.X(axis))
        axis = PlaneAxisGetter.Normal(frame)
        ' When the normal's Y component is larger in magnitude than its X component, the brep is
        ' rebuilt with the U and V counts swapped; otherwise the first build is returned.
        If componentX < AbsoluteDistanceProvider.Abs(VectorAxisClassifierB.Y(axis)) Then
            result = BrepBuilder.Build(geometries, targetSurface, CInt(SingletonHolder465.Round(countV)), CInt(SingletonHolder465.Round(countU)), optionA, optionB, valueA, valueB, valueC, New Boolean() {flags(0), flags(1), flags(2), flags(3)}, factor)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Does nothing if the id is not in the document. A layer name that is not found gives a
    ''' negative index, and the object then goes to layer 0.
    ''' </summary>
    Public Sub ApplyObjectAttributes(ByVal doc As RhinoDoc, ByVal id As Guid)
        Dim obj As RhinoObject = ObjectFinder.Find(DocumentAccess2.Objects(doc), id)
        If obj Is Nothing Then Return

        Dim layerIndex As Integer = LayerLookup2.Find(DocumentAccess3.Layers(doc), StringTable.GetString(66771), True)
        If layerIndex < 0 Then layerIndex = 0

        Dim attributes As ObjectAttributes = ObjectAccessor.Attributes(obj)
        AttributeSetter.SetLayerIndex(attributes, layerIndex)
        ObjectRemover.CommitChanges(obj)
    End Sub

    Public Function CreateSurfaceFromCurve(ByVal doc As RhinoDoc, ByVal curve As Curve, ByVal point As Point3d) As Surface
        Dim curveId As Guid = CurveAdder.AddCurve(DocumentAccess2.Objects(doc), curve)
        Dim pointId As Guid = MorphObjectFactory.AddPoint(DocumentAccess2.Objects(doc), point)
        ' The script text embeds the temporary curve and point ids, so the command operates on
        ' those objects.
        Dim script As String = TextJoiner.Concat(StringTable.GetString(66445), curveId.ToString(), StringTable.GetString(66458), pointId.ToString())
        CommandPrompt2.RunScript(script, True)
        Dim finishScript As String = StringTable.GetString(66573)
        CommandPrompt2.RunScript(finishScript, False)

        ' If the scripts added nothing, the newest object is the temporary point; it is not a
        ' Brep, so the result is Nothing and that object is removed only by the point deletion
        ' below.
        Dim newId As Guid = ObjectIdGetter.Id(DocumentObjectLookup.MostRecentObject(DocumentAccess2.Objects(doc)))
        Dim newBrep As Brep = TryCast(DimensionCaster.Geometry(DimensionFactory2.Find(DocumentAccess2.Objects(doc), newId)), Brep)
        Dim face As Surface = Nothing
        If newBrep IsNot Nothing Then face = FaceExtractor.Item(BrepAccess.Faces(newBrep), 0)
        If newBrep IsNot Nothing Then ObjectAddOperator.Delete(DocumentAccess2.Objects(doc), newId, True)
        ObjectAddOperator.Delete(DocumentAccess2.Objects(doc), curveId, True)
        ' The temporary curve and point are deleted whether or not a surface was produced.
        ObjectAddOperator.Delete(DocumentAccess2.Objects(doc), pointId, True)

        Dim result As Surface = face
        Return result
    End Function

    Public Function ProcessBrepDocument(ByVal doc As RhinoDoc, ByVal value As Double, ByVal brep As Brep) As Brep
        Dim redraw As Boolean = True
        If Not RedrawState.IsEnabled(SingletonHolder531.Views(doc)) Then redraw = False
        DisplayRefresher.SetRedraw(SingletonHolder531.Views(doc), False)

        Dim attributes As New ObjectAttributes()
        AttributeNameSetter.SetName(attributes, StringTable.GetString(66188))
        Dim brepId As Guid = MeshBuilder.AddBrep(DocumentAccess2.Objects(doc), brep, attributes)
        CommandPrompt2.RunScript(TextFormatter2.Concat(StringTable.GetString(66365), NumberFormatter.Format(value), StringTable.GetString(66430)), False)

        Dim resultId As Guid = ObjectIdGetter.Id(DocumentObjectLookup.MostRecentObject(DocumentAccess2.Objects(doc)))
        ' The If operator evaluates only the chosen branch. A newest id equal to the added brep's
        ' id means the script created nothing, so the result is Nothing and no lookup is made.
        Dim result As Brep = If(resultId = brepId, Nothing, TryCast(DimensionCaster.Geometry(DimensionFactory2.Find(DocumentAccess2.Objects(doc), resultId)), Brep))
        ObjectAddOperator.Delete(DocumentAccess2.Objects(doc), brepId, True)
        ' The check keeps the same id from being deleted twice.
        If resultId <> brepId Then ObjectAddOperator.Delete(DocumentAccess2.Objects(doc), resultId, True)

        If redraw Then DisplayRefresher.SetRedraw(SingletonHolder531.Views(doc), True)
        Return result
    End Function

    Public Function ProcessBrepDocumentAlt(ByVal doc As RhinoDoc, ByVal value As Double, ByVal brep As Brep) As Brep
        Dim redraw As Boolean = True
        If Not RedrawState.IsEnabled(SingletonHolder531.Views(doc)) Then redraw = False
        DisplayRefresher.SetRedraw(SingletonHolder531.Views(doc), False)

        Dim attributes As New ObjectAttributes()
        AttributeNameSetter.SetName(attributes, StringTable.GetString(66102))
        Dim brepId As Guid = MeshBuilder.AddBrep(DocumentAccess2.Objects(doc), brep, attributes)
        ' A value not above the table value is negated and sent with a different script suffix;
        ' for example, -2.5 in that case is formatted as 2.5.
        If value > DataTables.GetDouble(13) Then
            CommandPrompt2.RunScript(TextFormatter2.Concat(StringTable.GetString(66072), NumberFormatter.Format(value), StringTable.GetString(66122)), False)
        Else
            value = -value
            CommandPrompt2.RunScript(TextFormatter2.Concat(StringTable.GetString(66072), NumberFormatter.Format(value), StringTable.GetString(65947)), False)
        End If

        Dim resultId As Guid = ObjectIdGetter.Id(DocumentObjectLookup.MostRecentObject(DocumentAccess2.Objects(doc)))
        Dim result As Brep = If(resultId = brepId, Nothing, TryCast(DimensionCaster.Geometry(DimensionFactory2.Find(DocumentAccess2.Objects(doc), resultId)), Brep))
        ObjectAddOperator.Delete(DocumentAccess2.Objects(doc), brepId, True)
        If resultId <> brepId Then ObjectAddOperator.Delete(DocumentAccess2.Objects(doc), resultId, True)

        If redraw Then DisplayRefresher.SetRedraw(SingletonHolder531.Views(doc), True)
        Return result
    End Function
End Module
