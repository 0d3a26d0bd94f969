' Builds an insert solid for printing from the shared instance's last and insert data. It reads
' four breps from the last and joins them. It uses scripted commands to derive two mold breps,
' then builds a patched work surface from the insert and orients it. The rest is a chain of
' splits, each keeping the piece whose bounding-box corner has the larger or smaller x or z.
' Scripted steps follow one order: add named temporary objects, run the script, take the newest
' document object as its output, then delete them all. Redraw is switched off during the work and
' back on before each exit that follows.
Imports Rhino.Commands
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry

Namespace BrariRex
    ''' <summary>
    ''' The Guid gives the command a fixed identity. The ScriptRunner style is what lets RunCommand
    ''' call RunScript, which the mold, offset and loft steps depend on.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("435aaab2-4550-497e-992e-7d30ddf10901"), _
     CommandStyle(Style.ScriptRunner)> _
    Public Class PrintPrepOrthotic
        Inherits Command

#Region "Boilerplate code"
        ''' <summary>
        ''' Stores the new object in the shared field, so Instance returns whichever object was
        ''' constructed most recently.
        ''' </summary>
        Public Sub New()
            _instance = Me
        End Sub

        ''' <summary>
        ''' Holds Nothing until the constructor first runs.
        ''' </summary>
        Private Shared _instance As PrintPrepOrthotic
        ''' <summary>
        ''' Gives access to the last constructed command object without a document lookup.
        ''' </summary>
        Public Shared ReadOnly Property Instance() As PrintPrepOrthotic
            Get
                Return _instance
            End Get
        End Property

        ''' <summary>
        ''' The command's name is read from the string table rather than written inline.
        ''' </summary>
        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return StringTable.GetString(6793)
            End Get
        End Property

        ''' <summary>
        ''' The command builds the shell and mold pieces, splits and joins them into the insert's
        ''' brep, and then orients and mirrors the result. A failed split returns the same table
        ''' result as a failed validity check; the other early returns leave commandResult at
        ''' whatever it held at that point.
        ''' </summary>
        Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
            ' A Nothing assigned to the Result enum gives its default value. The early return on
            ' the name-and-last check hands back exactly that default.
            Dim commandResult As Result = Nothing
            ' frame is written by each FrameAt call and read right after it, so every orientation
            ' check sees the frame of the current workSurface.
            Dim frame As Plane = Nothing
            Dim secondaryPart As Brep = Nothing, orientedBrep As Brep = Nothing
            ' These four arrays receive the curves from the four brep intersections. Only element
            ' GetInt(0) of each is used.
            Dim curvesA As Curve() = Nothing, curvesB As Curve() = Nothing, curvesC As Curve() = Nothing, curvesD As Curve() = Nothing
            ' One pair of parameters is shared by all three closest-point lookups. Each NormalAt
            ' call reads the pair set by the lookup just before it, so the order of those calls
            ' must stay as it is.
            Dim uParam As Double = 0, vParam As Double = 0
            ' The validity result is turned into 1 or 0 and compared with IntTable entry 0. On a
            ' match, the instance is reported and the command ends with the Result cast from entry
            ' 1.
            If If(SingletonHolder471.IsValid(SingletonHolder455.GetInstance()), 1, 0) = IntTable.GetInt(0) Then
                SingletonHolder472.Report(SingletonHolder455.GetInstance())
                commandResult = CType(IntTable.GetInt(1), Result)
            Else
                ' VB's And does not short-circuit, so both the name comparison and the IsSet check
                ' run every time. The command returns its default result only when both sides
                ' match the table value.
                If SingletonHolder574.Compare(SingletonHolder573.GetName(SingletonHolder455.GetInstance()), StringTable.GetString(6696), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) And If(ObjectTypeChecks.IsSet(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), 1, 0) = IntTable.GetInt(0) Then Return commandResult
                ' The flag and the control's visibility are set before any geometry work. Nothing
                ' later in this method changes them back, on any exit path.
                SingletonHolder473.SetFlag(SingletonHolder455.GetInstance(), IntTable.GetInt(0) <> 0)
                SingletonHolder475.SetVisible(SingletonHolder474.GetControl(SingletonHolder455.GetInstance().m_UserControl), IntTable.GetInt(2) <> 0)
                ' When this setting reads True, a message is shown and the command ends with the
                ' table's failure result, before the document is touched.
                If SingletonHolder477.GetValue(SingletonHolder476.GetSetting(SingletonHolder455.GetInstance())) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(6716), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(6766))
                    commandResult = CType(IntTable.GetInt(1), Result)
                Else
                    ' currentInsert supplies most numeric inputs below and also receives the
                    ' joined result brep.
                    Dim currentInsert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
                    ' lastPart supplies the four base breps, the plane, the curve and the faces
                    ' used by the side-wall construction.
                    Dim lastPart As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
                    ' The matching SetRedraw call near the end of this branch restores this
                    ' setting, as do the returns on a failed split before that point.
                    DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(0) <> 0)
                    ' The array's upper bound comes from IntTable entry 5. Slots not written by
                    ' the four reads below stay Nothing and are passed to the join as they are.
                    Dim baseParts(IntTable.GetInt(5) - 1) As Brep
                    baseParts(IntTable.GetInt(0)) = LastBrepReaderA.Read(lastPart)
                    baseParts(IntTable.GetInt(2)) = LastBrepReaderB.Read(lastPart)
                    baseParts(IntTable.GetInt(4)) = LastBrepReaderC.Read(lastPart)
                    baseParts(IntTable.GetInt(1)) = LastBrepReaderD.Read(lastPart)
                    ' joinInput refers to the same array as baseParts, since VB arrays are
                    ' reference types.
                    Dim joinInput As Brep() = baseParts
                    ' Only the join result at table index 0 is kept. If the join returned fewer
                    ' elements, this indexing would throw.
                    Dim joinedBase As Brep = BrepJoiner.Join(joinInput, IntTable.GetDouble(21))(IntTable.GetInt(0))
                    ' The merge acts on joinedBase in place, using the same tolerance as the join.
                    BrepMerger.Merge(joinedBase, IntTable.GetDouble(21))
                    Dim attributes As New ObjectAttributes()
                    ' The name set here lets the scripted command that follows find this object in
                    ' the document.
                    AttributeNameSetter.SetName(attributes, StringTable.GetString(6326))
                    ' baseId is kept so the temporary base can be deleted once the script has read
                    ' it.
                    Dim baseId As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), joinedBase, attributes)
                    ' The script text is a table prefix, the formatted insert value and a table
                    ' suffix. The boolean argument comes from comparing IntTable entries 0 and 0.
                    CommandPrompt2.RunScript(TextFormatter2.Concat(StringTable.GetString(6281), NumberFormatter.Format(InsertValueReaderA.Read(currentInsert)), StringTable.GetString(6384)), IntTable.GetInt(0) <> 0)
                    ' The script's output is taken to be the newest object in the document, so no
                    ' other object may be added between the script and this lookup.
                    Dim scriptObjectId As Guid = ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc)))
                    ' TryCast leaves moldBrep as Nothing if that object's geometry is not a Brep.
                    ' The bounding box below uses it without a check.
                    Dim moldBrep As Brep = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), scriptObjectId)), Brep)
                    ' Both temporary objects are removed, so the mold exists only as the in-memory
                    ' brep from here on.
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), baseId, IntTable.GetInt(2) <> 0)
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), scriptObjectId, IntTable.GetInt(2) <> 0)
                    Dim insertMesh As Mesh
                    Dim workSurface As Surface
                    Dim uDomain As Interval, vDomain As Interval
                    Dim offsetBrep As Brep
                    Dim offsetId As Guid, resultId As Guid
                    Dim secondMold As Brep
                    Dim pieces As Brep()
                    Dim lowerPiece As Brep
                    Dim profileCurve As NurbsCurve
                    Dim intersectionPoint As Point3d
                    Dim axisLine As Line
                    Dim xform As Transform
                    Dim extrudedSurface As Surface
                    Dim startPoint As Point3d
                    Dim pathCurve As NurbsCurve
                    Dim cutterBrep As Brep
                    ' The corner x of the mold is compared with the same corner of the base. For
                    ' example, a mold corner x of 12 against a base corner x of 10 gives 12 > 10,
                    ' and the mold is rebuilt with the other suffix.
                    Dim bbox As BoundingBox = BoundingBoxFactory.Create(moldBrep, IntTable.GetInt(2) <> 0)
                    Dim corner As Point3d = BoundingBoxCurveReader.GetCorner(bbox)
                    Dim compare1 As Double = PointXReader2.GetX(corner)
                    bbox = BoundingBoxFactory.Create(joinedBase, IntTable.GetInt(2) <> 0)
                    corner = BoundingBoxCurveReader.GetCorner(bbox)
                    If compare1 > PointXReader2.GetX(corner) Then
                        ' The base was deleted after the first script, so it is added again under
                        ' the same attributes for the second run.
                        baseId = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), joinedBase, attributes)
                        ' The prefix and the insert value are the same as before; only the suffix
                        ' string differs.
                        CommandPrompt2.RunScript(TextFormatter2.Concat(StringTable.GetString(6281), NumberFormatter.Format(InsertValueReaderA.Read(currentInsert)), StringTable.GetString(6162)), IntTable.GetInt(0) <> 0)
                        scriptObjectId = ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc)))
                        moldBrep = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), scriptObjectId)), Brep)
                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), baseId, IntTable.GetInt(2) <> 0)
                        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), scriptObjectId, IntTable.GetInt(2) <> 0)
                    End If
                    ' Only the first mesh made from the insert's brep is used as patch input.
                    insertMesh = MeshFactory.Create(BrepConverter.ToBrep(currentInsert))(IntTable.GetInt(0))
                    ' The array has two filled slots, the mesh and the insert geometry. Any slot
                    ' left over stays Nothing.
                    Dim patchInput(IntTable.GetInt(4) - 1) As GeometryBase
                    patchInput(IntTable.GetInt(0)) = insertMesh
                    patchInput(IntTable.GetInt(2)) = InsertGeometryReader.Read(currentInsert)
                    ' The first span count is the rounded insert value. The second is that value
                    ' divided by table double 58 and then rounded. For example, a value of 20 with
                    ' a divisor of 4 gives spans of 20 and 5. The Boolean array is new, so every
                    ' fixed-edge flag is False.
                    workSurface = FaceExtractor.GetFace(BrepAccess.GetFaces(BrepBuilder.CreatePatch(patchInput, Nothing, CInt(Fix(SingletonHolder465.Round(ValueConverter.GetValue(currentInsert)))), CInt(Fix(SingletonHolder465.Round(SingletonHolder464.RoundTo(ValueConverter.GetValue(currentInsert) / IntTable.GetDouble(58), IntTable.GetInt(0))))), IntTable.GetInt(0) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetDouble(1), IntTable.GetDouble(21), IntTable.GetDouble(21), New Boolean(IntTable.GetInt(5) - 1) {}, IntTable.GetDouble(16))), IntTable.GetInt(0))
                    ' Domains are read direction by direction so the frame can be taken at a point
                    ' built from each domain's two bounds.
                    uDomain = SurfaceDomain.GetDomain(workSurface, IntTable.GetInt(0))
                    vDomain = SurfaceDomain.GetDomain(workSurface, IntTable.GetInt(2))
                    ' Each parameter is the sum of the domain's two bounds divided by table double
                    ' 1, applied the same way in u and in v.
                    SurfaceTrimmer.FrameAt(workSurface, (IntervalAccessor.GetBound(uDomain, IntTable.GetInt(0)) + IntervalAccessor.GetBound(uDomain, IntTable.GetInt(2))) / IntTable.GetDouble(1), (IntervalAccessor.GetBound(vDomain, IntTable.GetInt(0)) + IntervalAccessor.GetBound(vDomain, IntTable.GetInt(2))) / IntTable.GetDouble(1), frame)
                    ' The same axis is read twice. Only the component taken through A or through B
                    ' differs between the two sides of the comparison.
                    Dim axis As Vector3d = PlaneAxisGetter.GetAxis(frame)
                    Dim compare2 As Double = AbsoluteDistanceProvider.Abs(VectorAxisClassifierA.GetComponent(axis))
                    axis = PlaneAxisGetter.GetAxis(frame)
                    ' The surface is rebuilt when the B component outweighs the A component in
                    ' absolute value. For example, |0.2| < |-0.9| triggers the rebuild with the
                    ' span counts swapped.
                    If compare2 < AbsoluteDistanceProvider.Abs(VectorAxisClassifierB.GetComponent(axis)) Then
                        Dim patchInput2(IntTable.GetInt(4) - 1) As GeometryBase
                        patchInput2(IntTable.GetInt(0)) = insertMesh
                        patchInput2(IntTable.GetInt(2)) = InsertGeometryReader.Read(currentInsert)
                        workSurface = FaceExtractor.GetFace(BrepAccess.GetFaces(BrepBuilder.CreatePatch(patchInput2, Nothing, CInt(Fix(SingletonHolder465.Round(SingletonHolder464.RoundTo(ValueConverter.GetValue(currentInsert) / IntTable.GetDouble(58), IntTable.GetInt(0))))), CInt(Fix(SingletonHolder465.Round(ValueConverter.GetValue(currentInsert)))), IntTable.GetInt(0) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetDouble(1), IntTable.GetDouble(21), IntTable.GetDouble(21), New Boolean(IntTable.GetInt(5) - 1) {}, IntTable.GetDouble(16))), IntTable.GetInt(0))
                        ' The rebuilt patch is reversed, and its frame is then recomputed for the
                        ' sign checks that follow.
                        workSurface = SurfaceReverser.Reverse(workSurface)
                        uDomain = SurfaceDomain.GetDomain(workSurface, IntTable.GetInt(0))
                        vDomain = SurfaceDomain.GetDomain(workSurface, IntTable.GetInt(2))
                        SurfaceTrimmer.FrameAt(workSurface, (IntervalAccessor.GetBound(uDomain, IntTable.GetInt(0)) + IntervalAccessor.GetBound(uDomain, IntTable.GetInt(2))) / IntTable.GetDouble(1), (IntervalAccessor.GetBound(vDomain, IntTable.GetInt(0)) + IntervalAccessor.GetBound(vDomain, IntTable.GetInt(2))) / IntTable.GetDouble(1), frame)
                    End If
                    axis = PlaneAxisGetter.GetAxis(frame)
                    ' A negative-side A component relative to table double 13 flips the surface in
                    ' direction GetInt(0). The frame is recomputed so the normal check below sees
                    ' the flipped surface.
                    If VectorAxisClassifierA.GetComponent(axis) < IntTable.GetDouble(13) Then
                        workSurface = SurfaceDirectionReverser.Reverse(workSurface, IntTable.GetInt(0))
                        uDomain = SurfaceDomain.GetDomain(workSurface, IntTable.GetInt(0))
                        vDomain = SurfaceDomain.GetDomain(workSurface, IntTable.GetInt(2))
                        SurfaceTrimmer.FrameAt(workSurface, (IntervalAccessor.GetBound(uDomain, IntTable.GetInt(0)) + IntervalAccessor.GetBound(uDomain, IntTable.GetInt(2))) / IntTable.GetDouble(1), (IntervalAccessor.GetBound(vDomain, IntTable.GetInt(0)) + IntervalAccessor.GetBound(vDomain, IntTable.GetInt(2))) / IntTable.GetDouble(1), frame)
                    End If
                    ' This check reads the frame's normal rather than its axis, and it flips the
                    ' other direction, GetInt(2), when the B component is below the threshold.
                    axis = NormalCalc.GetNormal(frame)
                    If VectorAxisClassifierB.GetComponent(axis) < IntTable.GetDouble(13) Then
                        workSurface = SurfaceDirectionReverser.Reverse(workSurface, IntTable.GetInt(2))
                        uDomain = SurfaceDomain.GetDomain(workSurface, IntTable.GetInt(0))
                        vDomain = SurfaceDomain.GetDomain(workSurface, IntTable.GetInt(2))
                        SurfaceTrimmer.FrameAt(workSurface, (IntervalAccessor.GetBound(uDomain, IntTable.GetInt(0)) + IntervalAccessor.GetBound(uDomain, IntTable.GetInt(2))) / IntTable.GetDouble(1), (IntervalAccessor.GetBound(vDomain, IntTable.GetInt(0)) + IntervalAccessor.GetBound(vDomain, IntTable.GetInt(2))) / IntTable.GetDouble(1), frame)
                    End If
                    ' The surface is rebuilt with degree and point counts from the table, so later
                    ' offsets and splits work on a predictable control net.
                    workSurface = SurfaceRebuilder.Rebuild(workSurface, IntTable.GetInt(1), IntTable.GetInt(1), IntTable.GetInt(18), IntTable.GetInt(16))
                    ' The offset distance is the negated insert value B. The result becomes the
                    ' offset brep that later splits the molds.
                    offsetBrep = BrepSelector2.ToBrep(CurveOffsetter2.Offset(workSurface, -InsertValueReaderB.Read(currentInsert), IntTable.GetDouble(16)))
                    ' A new attributes object is created so the name set here does not change the
                    ' base object's earlier attributes.
                    attributes = New ObjectAttributes()
                    AttributeNameSetter.SetName(attributes, StringTable.GetString(6128))
                    offsetId = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), offsetBrep, attributes)
                    ' The second script follows the same pattern: named object, script, newest
                    ' object as result, then both objects deleted.
                    CommandPrompt2.RunScript(TextFormatter2.Concat(StringTable.GetString(5445), NumberFormatter.Format(InsertValueReaderC.Read(currentInsert)), StringTable.GetString(5353)), IntTable.GetInt(0) <> 0)
                    resultId = ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc)))
                    secondMold = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), resultId)), Brep)
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), resultId, IntTable.GetInt(2) <> 0)
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), offsetId, IntTable.GetInt(2) <> 0)
                    ' There is no count check on this split, unlike the later ones. Fewer pieces
                    ' than the two indices read would raise an index error.
                    pieces = BrepSplitter.Split(offsetBrep, moldBrep, IntTable.GetDouble(16))
                    ' The two pieces are compared by corner x. For example, 3 against 7 is not
                    ' greater, so the piece at index 0 becomes lowerPiece, the one with the
                    ' smaller x.
                    bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(0)), IntTable.GetInt(0) <> 0)
                    corner = BoundingBoxCurveReader.GetCorner(bbox)
                    Dim compare3 As Double = PointXReader2.GetX(corner)
                    bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                    corner = BoundingBoxCurveReader.GetCorner(bbox)
                    If compare3 > PointXReader2.GetX(corner) Then
                        lowerPiece = pieces(IntTable.GetInt(2))
                    Else
                        lowerPiece = pieces(IntTable.GetInt(0))
                    End If
                    ' Only when flag A is set is secondaryPart built. Otherwise it stays Nothing
                    ' and goes into the join arrays below as such.
                    If InsertFlagReaderA.Read(currentInsert) Then
                        pieces = BrepSplitter.Split(secondMold, moldBrep, IntTable.GetDouble(16))
                        ' When the split count is out of range, a message is shown, secondMold is
                        ' placed in the document, redraw is turned back on and the command returns
                        ' the table result of a failed validity check.
                        If pieces.Length > IntTable.GetInt(4) Or pieces.Length < IntTable.GetInt(4) Then
                            SingletonHolder478.ShowMessage(StringTable.GetString(5040), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(6766))
                            BrepAdder.Add(DocumentAccess2.GetObjects(doc), secondMold)
                            DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
                            commandResult = CType(IntTable.GetInt(1), Result)
                            Return commandResult
                        End If
                        ' The same corner-x rule as for lowerPiece picks secondaryPart from the
                        ' split of secondMold.
                        bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(0)), IntTable.GetInt(0) <> 0)
                        corner = BoundingBoxCurveReader.GetCorner(bbox)
                        Dim compare4 As Double = PointXReader2.GetX(corner)
                        bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                        corner = BoundingBoxCurveReader.GetCorner(bbox)
                        If compare4 > PointXReader2.GetX(corner) Then
                            secondaryPart = pieces(IntTable.GetInt(2))
                        Else
                            secondaryPart = pieces(IntTable.GetInt(0))
                        End If
                    End If
                    ' The profile curve is moved and rotated below. The first intersection point
                    ' found is the pivot for the rotation.
                    profileCurve = InsertCurveReaderB.Read(currentInsert)
                    intersectionPoint = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(profileCurve, CurveOptionFactory.Create(), IntTable.GetDouble(16)), IntTable.GetInt(0)))
                    ' The curve is rotated by insert value D about the vector from
                    ' NullVectorSource, centred on that intersection point.
                    GeometryRotator.Rotate(profileCurve, InsertValueReaderD.Read(currentInsert), NullVectorSource.GetVector(), intersectionPoint)
                    ' The x shift is -E times the last's value, divided by table double 0. For
                    ' example, E = 2 and a last value of 30 give -60 divided by that table value.
                    ' y and z use table double 13.
                    SurfaceSetter.Translate(profileCurve, New Vector3d(-InsertValueReaderE.Read(currentInsert) * SingletonHolder468.GetValue(lastPart) / IntTable.GetDouble(0), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                    ' The line joins the profile curve's start and end after the rotation and the
                    ' shift.
                    axisLine = New Line(PointReader.GetStart(profileCurve), AnchorPointReader.GetEnd(profileCurve))
                    xform = TransformFactory.Translation(New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(51)))
                    ' The line is raised by table double 51 in z and then extended at both ends by
                    ' table double 0.
                    LineTransformer.Apply(axisLine, xform)
                    LineExtender.Extend(axisLine, IntTable.GetDouble(0), IntTable.GetDouble(0))
                    ' Extruding the line along z by table double 112 gives the surface used both
                    ' for cutting and for the orientation planes below.
                    extrudedSurface = SurfaceExtruder.Extrude(CurveConverter2.ToNurbs(axisLine), New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(112)))
                    ' The angle is insert value F times table double 31 divided by table double
                    ' 32. The axis runs from the profile curve's start to its end, about its start
                    ' point.
                    GeometryRotator.Rotate(extrudedSurface, InsertValueReaderF.Read(currentInsert) * IntTable.GetDouble(31) / IntTable.GetDouble(32), VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.GetStart(profileCurve)), VectorFromPointFactory.Create(AnchorPointReader.GetEnd(profileCurve))), PointReader.GetStart(profileCurve))
                    startPoint = PointReader.GetStart(CurveConverter2.ToNurbs(axisLine))
                    ' The path runs from the line's start along x by table double 112, keeping y
                    ' and z.
                    Dim pathLine As New Line(startPoint, New Point3d(PointXReader2.GetX(startPoint) + IntTable.GetDouble(112), PointYReader2.GetY(startPoint), CoordinateZ.GetZ(startPoint)))
                    pathCurve = CurveConverter2.ToNurbs(pathLine)
                    ' cutterBrep is the first face of the extruded surface, swept along that path.
                    ' It is later used to cut the shell or the insert brep.
                    cutterBrep = FaceExtruder.Extrude(FaceListIndexer.GetItem(BrepFaceListReader.GetFaces(BrepSelector2.ToBrep(extrudedSurface)), IntTable.GetInt(0)), pathCurve, IntTable.GetInt(2) <> 0)
                    ' Flag B chooses the shell output. The Else branch builds and orients the
                    ' insert brep instead.
                    If InsertFlagReaderB.Read(currentInsert) Then
                        ' Of the mold split by secondMold, the piece with the higher corner z is
                        ' kept as upperMold.
                        pieces = BrepSplitter.Split(moldBrep, secondMold, IntTable.GetDouble(16))
                        bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
                        corner = BoundingBoxCurveReader.GetCorner(bbox)
                        Dim compare5 As Double = CoordinateZ.GetZ(corner)
                        bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                        corner = BoundingBoxCurveReader.GetCorner(bbox)
                        Dim upperMold As Brep
                        If compare5 > CoordinateZ.GetZ(corner) Then
                            upperMold = pieces(IntTable.GetInt(0))
                        Else
                            upperMold = pieces(IntTable.GetInt(2))
                        End If
                        ' Here the lower corner z is kept, the opposite of the previous choice.
                        pieces = BrepSplitter.Split(upperMold, offsetBrep, IntTable.GetDouble(16))
                        bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(0)), IntTable.GetInt(0) <> 0)
                        corner = BoundingBoxCurveReader.GetCorner(bbox)
                        Dim compare6 As Double = CoordinateZ.GetZ(corner)
                        bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                        corner = BoundingBoxCurveReader.GetCorner(bbox)
                        Dim trimmedMold As Brep
                        If compare6 > CoordinateZ.GetZ(corner) Then
                            trimmedMold = pieces(IntTable.GetInt(2))
                        Else
                            trimmedMold = pieces(IntTable.GetInt(0))
                        End If
                        Dim targetInsert As Insert = currentInsert
                        ' The array has three slots. secondaryPart may be Nothing when flag A is
                        ' off.
                        Dim joinParts(IntTable.GetInt(1) - 1) As Brep
                        joinParts(IntTable.GetInt(0)) = trimmedMold
                        joinParts(IntTable.GetInt(2)) = lowerPiece
                        joinParts(IntTable.GetInt(4)) = secondaryPart
                        ' The joined trimmed mold, lowerPiece and secondaryPart become the
                        ' insert's brep.
                        InsertBrepWriter.Write(targetInsert, BrepJoiner.Join(joinParts, IntTable.GetDouble(16))(IntTable.GetInt(0)))
                        ' This time the whole mold, not upperMold, is split by offsetBrep, and the
                        ' higher-z piece replaces upperMold.
                        pieces = BrepSplitter.Split(moldBrep, offsetBrep, IntTable.GetDouble(16))
                        bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
                        corner = BoundingBoxCurveReader.GetCorner(bbox)
                        Dim compare7 As Double = CoordinateZ.GetZ(corner)
                        bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                        corner = BoundingBoxCurveReader.GetCorner(bbox)
                        If compare7 > CoordinateZ.GetZ(corner) Then
                            upperMold = pieces(IntTable.GetInt(0))
                        Else
                            upperMold = pieces(IntTable.GetInt(2))
                        End If
                        Dim shellParts(IntTable.GetInt(4) - 1) As Brep
                        shellParts(IntTable.GetInt(0)) = upperMold
                        shellParts(IntTable.GetInt(2)) = lowerPiece
                        ' The shell is upperMold joined with lowerPiece, using the looser table
                        ' tolerance from the base join.
                        Dim shellBrep As Brep = BrepJoiner.Join(shellParts, IntTable.GetDouble(21))(IntTable.GetInt(0))
                        ' Only when flag C is off is the shell combined with cutterBrep.
                        If If(InsertFlagReaderC.Read(currentInsert), 1, 0) = IntTable.GetInt(0) Then shellBrep = BrepBooleanHelper.Apply(doc, shellBrep, cutterBrep, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0)
                        BrepAdder.Add(DocumentAccess2.GetObjects(doc), shellBrep)
                        ' The plane passes through the start and end of the extruded surface's
                        ' first edge and the end of its second edge.
                        Dim edgePlane As New Plane(PointReader.GetStart(EdgeListIndexer.GetItem(BrepEdgeListReader.GetEdges(BrepSelector2.ToBrep(extrudedSurface)), IntTable.GetInt(0))), AnchorPointReader.GetEnd(EdgeListIndexer.GetItem(BrepEdgeListReader.GetEdges(BrepSelector2.ToBrep(extrudedSurface)), IntTable.GetInt(0))), AnchorPointReader.GetEnd(EdgeListIndexer.GetItem(BrepEdgeListReader.GetEdges(BrepSelector2.ToBrep(extrudedSurface)), IntTable.GetInt(2))))
                        Dim worldPlane As Plane = PlaneFactory2.WorldXY()
                        ' The shell is mapped from WorldXY onto that edge plane, then rotated by
                        ' table double 31 about UnitVectorProvider's vector at the origin.
                        xform = TransformFactory2.PlaneToPlane(worldPlane, edgePlane)
                        BrepEditor.ApplyTransform(shellBrep, xform)
                        GeometryRotator.Rotate(shellBrep, IntTable.GetDouble(31), UnitVectorProvider.GetVector(), OriginProvider.GetOrigin())
                        ' The mirror plane passes through (t13, t62, t13) with normal from
                        ' UnitVectorProvider. The shell is duplicated first so the unmirrored
                        ' shell is kept.
                        xform = ShellHolder017.Mirror(New Plane(New Point3d(IntTable.GetDouble(13), IntTable.GetDouble(62), IntTable.GetDouble(13)), UnitVectorProvider.GetVector()))
                        Dim mirroredBrep As Brep = BrepDuplicator.Duplicate(shellBrep)
                        BrepEditor.ApplyTransform(mirroredBrep, xform)
                        BrepAdder.Add(DocumentAccess2.GetObjects(doc), shellBrep)
                        BrepAdder.Add(DocumentAccess2.GetObjects(doc), mirroredBrep)
                    Else
                        Dim trimSurface As Surface
                        Dim upperPart As Brep, mirroredResult As Brep
                        ' And binds tighter than Or, so this reads as (G < C And not C And A) Or
                        ' (not A And not C), with every operand evaluated. For example, flags A
                        ' and C both off give True whatever G and C are, while flag C on gives
                        ' False.
                        If InsertValueReaderG.Read(currentInsert) < InsertValueReaderC.Read(currentInsert) And If(InsertFlagReaderC.Read(currentInsert), 1, 0) = IntTable.GetInt(0) And InsertFlagReaderA.Read(currentInsert) Or If(InsertFlagReaderA.Read(currentInsert), 1, 0) = IntTable.GetInt(0) And If(InsertFlagReaderC.Read(currentInsert), 1, 0) = IntTable.GetInt(0) Then
                            Dim innerCurve As Curve, outerCurve As Curve, offsetCurve As Curve
                            Dim offsetCurveId As Guid, outerCurveId As Guid, lowerPieceId As Guid, loftId As Guid
                            Dim loftBrep As Brep, extendedBrep As Brep
                            Dim intersectionPoints As Point3d()
                            ' With flag A, the inner curve comes from secondaryPart and is offset
                            ' by +G on its first face. Otherwise it comes from the last's brep and
                            ' is offset by -G.
                            If InsertFlagReaderA.Read(currentInsert) Then
                                Dim intersectA As Brep = BrepSelector2.ToBrep(extrudedSurface)
                                Dim intersectB As Brep = secondaryPart
                                Dim intersectTolerance As Double = IntTable.GetDouble(16)
                                intersectionPoints = Nothing
                                BrepIntersector.Intersect(intersectA, intersectB, intersectTolerance, curvesA, intersectionPoints)
                                innerCurve = curvesA(IntTable.GetInt(0))
                                offsetCurve = CurveOnSurfaceOffsetter.Offset(innerCurve, FaceExtractor.GetFace(BrepAccess.GetFaces(secondaryPart), IntTable.GetInt(0)), InsertValueReaderG.Read(currentInsert))
                                corner = PointReader.GetStart(offsetCurve)
                                Dim compare8 As Double = PointYReader2.GetY(corner)
                                corner = AnchorPointReader.GetEnd(offsetCurve)
                                ' The curve is reversed so its start y is not below its end y. For
                                ' example, a start y of 5 and an end y of 9 lead to a reversal,
                                ' giving curves a common direction for the loft script.
                                If compare8 < PointYReader2.GetY(corner) Then CurveDisposer.Reverse(offsetCurve)
                                Dim intersectC As Brep = BrepSelector2.ToBrep(extrudedSurface)
                                Dim intersectD As Brep = lowerPiece
                                Dim intersectTolerance2 As Double = IntTable.GetDouble(16)
                                intersectionPoints = Nothing
                                BrepIntersector.Intersect(intersectC, intersectD, intersectTolerance2, curvesB, intersectionPoints)
                                outerCurve = curvesB(IntTable.GetInt(0))
                                corner = PointReader.GetStart(offsetCurve)
                                Dim compare9 As Double = PointYReader2.GetY(corner)
                                corner = AnchorPointReader.GetEnd(offsetCurve)
                                If compare9 < PointYReader2.GetY(corner) Then CurveDisposer.Reverse(offsetCurve)
                                corner = PointReader.GetStart(outerCurve)
                                Dim compare10 As Double = PointYReader2.GetY(corner)
                                corner = AnchorPointReader.GetEnd(outerCurve)
                                ' outerCurve gets the same start-y ordering.
                                If compare10 < PointYReader2.GetY(corner) Then CurveDisposer.Reverse(outerCurve)
                            Else
                                Dim intersectE As Brep = BrepSelector2.ToBrep(extrudedSurface)
                                Dim intersectF As Brep = BrepArrayConverter.GetBrep(lastPart)
                                Dim intersectTolerance3 As Double = IntTable.GetDouble(16)
                                intersectionPoints = Nothing
                                BrepIntersector.Intersect(intersectE, intersectF, intersectTolerance3, curvesC, intersectionPoints)
                                innerCurve = curvesC(IntTable.GetInt(0))
                                ' This offset uses the negated G on the last's first face, the
                                ' sign opposite to the flag-A path.
                                offsetCurve = CurveOnSurfaceOffsetter.Offset(innerCurve, FaceExtractor.GetFace(BrepAccess.GetFaces(BrepArrayConverter.GetBrep(lastPart)), IntTable.GetInt(0)), -InsertValueReaderG.Read(currentInsert))
                                corner = PointReader.GetStart(offsetCurve)
                                Dim compare11 As Double = PointYReader2.GetY(corner)
                                corner = AnchorPointReader.GetEnd(offsetCurve)
                                If compare11 < PointYReader2.GetY(corner) Then CurveDisposer.Reverse(offsetCurve)
                                Dim intersectG As Brep = BrepSelector2.ToBrep(extrudedSurface)
                                Dim intersectH As Brep = lowerPiece
                                Dim intersectTolerance4 As Double = IntTable.GetDouble(16)
                                intersectionPoints = Nothing
                                BrepIntersector.Intersect(intersectG, intersectH, intersectTolerance4, curvesD, intersectionPoints)
                                outerCurve = curvesD(IntTable.GetInt(0))
                                corner = PointReader.GetStart(outerCurve)
                                Dim compare12 As Double = PointYReader2.GetY(corner)
                                corner = AnchorPointReader.GetEnd(outerCurve)
                                ' The outer curve in this path gets the same start-y ordering.
                                If compare12 < PointYReader2.GetY(corner) Then CurveDisposer.Reverse(outerCurve)
                            End If
                            ' The attributes object from the offset step is renamed before each
                            ' add, giving each object its own name for the script.
                            AttributeNameSetter.SetName(attributes, StringTable.GetString(4855))
                            offsetCurveId = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), offsetCurve, attributes)
                            AttributeNameSetter.SetName(attributes, StringTable.GetString(4677))
                            outerCurveId = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), outerCurve, attributes)
                            AttributeNameSetter.SetName(attributes, StringTable.GetString(4693))
                            lowerPieceId = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), lowerPiece, attributes)
                            ' The script reads the three named objects. Its newest object is
                            ' loftBrep, and all four temporary objects are then deleted.
                            CommandPrompt2.RunScript(TextFormatter2.Concat(StringTable.GetString(4495), NumberFormatter.Format(InsertValueReaderH.Read(currentInsert)), StringTable.GetString(4472)), IntTable.GetInt(0) <> 0)
                            loftId = ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc)))
                            loftBrep = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), loftId)), Brep)
                            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), loftId, IntTable.GetInt(2) <> 0)
                            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), offsetCurveId, IntTable.GetInt(2) <> 0)
                            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), outerCurveId, IntTable.GetInt(2) <> 0)
                            ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), lowerPieceId, IntTable.GetInt(2) <> 0)
                            ' The first face of the loft is extended on the four iso sides chosen
                            ' by table indices 7, 6, 5 and 1, each by table double 24.
                            trimSurface = FaceExtractor.GetFace(BrepAccess.GetFaces(loftBrep), IntTable.GetInt(0))
                            trimSurface = IsoCurveFactory.Extend(trimSurface, CType(IntTable.GetInt(7), IsoStatus), IntTable.GetDouble(24), IntTable.GetInt(2) <> 0)
                            trimSurface = IsoCurveFactory.Extend(trimSurface, CType(IntTable.GetInt(6), IsoStatus), IntTable.GetDouble(24), IntTable.GetInt(2) <> 0)
                            trimSurface = IsoCurveFactory.Extend(trimSurface, CType(IntTable.GetInt(5), IsoStatus), IntTable.GetDouble(24), IntTable.GetInt(2) <> 0)
                            trimSurface = IsoCurveFactory.Extend(trimSurface, CType(IntTable.GetInt(1), IsoStatus), IntTable.GetDouble(24), IntTable.GetInt(2) <> 0)
                            extendedBrep = BrepSelector2.ToBrep(trimSurface)
                            pieces = BrepSplitter.Split(extendedBrep, moldBrep, IntTable.GetDouble(16))
                            ' Only a short count is checked here, against IntTable entry 4. Extra
                            ' pieces pass, and only the two indexed ones are compared.
                            If pieces.Length < IntTable.GetInt(4) Then
                                SingletonHolder478.ShowMessage(StringTable.GetString(4205), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(6766))
                                DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
                                commandResult = CType(IntTable.GetInt(1), Result)
                                Return commandResult
                            End If
                            bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(0)), IntTable.GetInt(0) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim compare13 As Double = PointXReader2.GetX(corner)
                            bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            ' upperPart is the piece with the smaller corner x, following the same
                            ' rule as lowerPiece.
                            If compare13 > PointXReader2.GetX(corner) Then
                                upperPart = pieces(IntTable.GetInt(2))
                            Else
                                upperPart = pieces(IntTable.GetInt(0))
                            End If
                        Else
                            ' When the loft condition fails, the offset brep's first face serves
                            ' as trimSurface and upperPart is a duplicate of lowerPiece.
                            trimSurface = FaceExtractor.GetFace(BrepAccess.GetFaces(offsetBrep), IntTable.GetInt(0))
                            upperPart = BrepDuplicator.Duplicate(lowerPiece)
                        End If
                        If InsertFlagReaderA.Read(currentInsert) Then
                            ' With flag A, the higher-z mold piece is cut by trimSurface and the
                            ' lower-z part is kept.
                            pieces = BrepSplitter.Split(moldBrep, secondMold, IntTable.GetDouble(16))
                            bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim compare14 As Double = CoordinateZ.GetZ(corner)
                            bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim cutMold As Brep
                            If compare14 > CoordinateZ.GetZ(corner) Then
                                cutMold = pieces(IntTable.GetInt(0))
                            Else
                                cutMold = pieces(IntTable.GetInt(2))
                            End If
                            pieces = BrepSplitter.Split(cutMold, BrepSelector2.ToBrep(trimSurface), IntTable.GetDouble(16))
                            bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(0)), IntTable.GetInt(0) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim compare15 As Double = CoordinateZ.GetZ(corner)
                            bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim cutPart As Brep
                            If compare15 > CoordinateZ.GetZ(corner) Then
                                cutPart = pieces(IntTable.GetInt(2))
                            Else
                                cutPart = pieces(IntTable.GetInt(0))
                            End If
                            Dim targetInsert2 As Insert = currentInsert
                            Dim joinParts2(IntTable.GetInt(1) - 1) As Brep
                            joinParts2(IntTable.GetInt(0)) = cutPart
                            joinParts2(IntTable.GetInt(2)) = upperPart
                            joinParts2(IntTable.GetInt(4)) = secondaryPart
                            ' The joined cut part, upperPart and secondaryPart replace the
                            ' insert's brep.
                            InsertBrepWriter.Write(targetInsert2, BrepJoiner.Join(joinParts2, IntTable.GetDouble(16))(IntTable.GetInt(0)))
                        Else
                            ' The fixed sample point decides the offset sign for each of the
                            ' last's three faces through the normal at its closest point.
                            Dim samplePoint As New Point3d(IntTable.GetDouble(121), IntTable.GetDouble(17), IntTable.GetDouble(13))
                            SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderB.Read(lastPart)), IntTable.GetInt(0)), samplePoint, uParam, vParam)
                            Dim normal As Vector3d = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderB.Read(lastPart)), IntTable.GetInt(0)), uParam, vParam)
                            Dim offsetSurfaceB As NurbsSurface
                            ' For example, a B component of 0.4 above table double 13 offsets by
                            ' -A, and a component at or below it offsets by +A.
                            If VectorAxisClassifierB.GetComponent(normal) > IntTable.GetDouble(13) Then
                                offsetSurfaceB = DirectCast(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderB.Read(lastPart)), IntTable.GetInt(0)), -InsertValueReaderA.Read(currentInsert), IntTable.GetDouble(16)), NurbsSurface)
                            Else
                                offsetSurfaceB = DirectCast(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderB.Read(lastPart)), IntTable.GetInt(0)), InsertValueReaderA.Read(currentInsert), IntTable.GetDouble(16)), NurbsSurface)
                            End If
                            ' The B face is extended on two iso sides before splitting.
                            Dim extendedSurfaceB As Surface = IsoCurveFactory.Extend(offsetSurfaceB, CType(IntTable.GetInt(6), IsoStatus), IntTable.GetDouble(24), IntTable.GetInt(0) <> 0)
                            Dim brepB As Brep = BrepSelector2.ToBrep(IsoCurveFactory.Extend(extendedSurfaceB, CType(IntTable.GetInt(1), IsoStatus), IntTable.GetDouble(24), IntTable.GetInt(0) <> 0))
                            ' Unlike most splits here, this one uses the document's tolerance. The
                            ' piece with the lower corner z becomes partB.
                            Dim splitB As Brep() = BrepSplitter.Split(brepB, LastBrepReaderE.Read(lastPart), ToleranceProvider2.GetTolerance(doc))
                            bbox = BoundingBoxFactory.Create(splitB(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim compare16 As Double = CoordinateZ.GetZ(corner)
                            bbox = BoundingBoxFactory.Create(splitB(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim partB As Brep
                            If compare16 < CoordinateZ.GetZ(corner) Then
                                partB = splitB(IntTable.GetInt(0))
                            Else
                                partB = splitB(IntTable.GetInt(2))
                            End If
                            SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderC.Read(lastPart)), IntTable.GetInt(0)), samplePoint, uParam, vParam)
                            normal = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderC.Read(lastPart)), IntTable.GetInt(0)), uParam, vParam)
                            Dim offsetSurfaceC As NurbsSurface
                            If VectorAxisClassifierB.GetComponent(normal) > IntTable.GetDouble(13) Then
                                offsetSurfaceC = DirectCast(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderC.Read(lastPart)), IntTable.GetInt(0)), -InsertValueReaderA.Read(currentInsert), IntTable.GetDouble(16)), NurbsSurface)
                            Else
                                offsetSurfaceC = DirectCast(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderC.Read(lastPart)), IntTable.GetInt(0)), InsertValueReaderA.Read(currentInsert), IntTable.GetDouble(16)), NurbsSurface)
                            End If
                            ' The C face is extended on a single side and used whole, without a
                            ' split.
                            Dim brepC As Brep = BrepSelector2.ToBrep(IsoCurveFactory.Extend(offsetSurfaceC, CType(IntTable.GetInt(5), IsoStatus), IntTable.GetDouble(24), IntTable.GetInt(0) <> 0))
                            SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderD.Read(lastPart)), IntTable.GetInt(0)), samplePoint, uParam, vParam)
                            normal = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderD.Read(lastPart)), IntTable.GetInt(0)), uParam, vParam)
                            Dim offsetSurfaceD As NurbsSurface
                            If VectorAxisClassifierB.GetComponent(normal) > IntTable.GetDouble(13) Then
                                offsetSurfaceD = DirectCast(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderD.Read(lastPart)), IntTable.GetInt(0)), -InsertValueReaderA.Read(currentInsert), IntTable.GetDouble(16)), NurbsSurface)
                            Else
                                offsetSurfaceD = DirectCast(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(LastBrepReaderD.Read(lastPart)), IntTable.GetInt(0)), InsertValueReaderA.Read(currentInsert), IntTable.GetDouble(16)), NurbsSurface)
                            End If
                            Dim brepD As Brep = BrepSelector2.ToBrep(IsoCurveFactory.Extend(offsetSurfaceD, CType(IntTable.GetInt(5), IsoStatus), IntTable.GetDouble(24), IntTable.GetInt(0) <> 0))
                            ' The cut plane is the last's plane, bounded from table double 11 to
                            ' 12 in both directions.
                            Dim cutPlane As New PlaneSurface(LastPlaneReader.Read(lastPart), New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)), New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)))
                            ' Of brepD split by that plane, the piece with the larger corner x is
                            ' kept.
                            Dim splitD As Brep() = BrepSplitter.Split(brepD, BrepSelector2.ToBrep(cutPlane), IntTable.GetDouble(16))
                            bbox = BoundingBoxFactory.Create(splitD(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim compare17 As Double = PointXReader2.GetX(corner)
                            bbox = BoundingBoxFactory.Create(splitD(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim partD As Brep
                            If compare17 > PointXReader2.GetX(corner) Then
                                partD = splitD(IntTable.GetInt(0))
                            Else
                                partD = splitD(IntTable.GetInt(2))
                            End If
                            Dim sideParts(IntTable.GetInt(1) - 1) As Brep
                            sideParts(IntTable.GetInt(0)) = partB
                            sideParts(IntTable.GetInt(2)) = brepC
                            sideParts(IntTable.GetInt(4)) = partD
                            ' partB, brepC and partD are joined into one side brep with the looser
                            ' tolerance.
                            Dim sideBrep As Brep = BrepJoiner.Join(sideParts, IntTable.GetDouble(21))(IntTable.GetInt(0))
                            ' Flag C chooses the cutter: the offset brep, or the trim surface
                            ' otherwise.
                            If InsertFlagReaderC.Read(currentInsert) Then
                                pieces = BrepSplitter.Split(sideBrep, offsetBrep, ToleranceProvider2.GetTolerance(doc))
                            Else
                                pieces = BrepSplitter.Split(sideBrep, BrepSelector2.ToBrep(trimSurface), ToleranceProvider2.GetTolerance(doc))
                            End If
                            bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim compare18 As Double = CoordinateZ.GetZ(corner)
                            bbox = BoundingBoxFactory.Create(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim sidePart As Brep
                            ' The piece with the lower corner z becomes sidePart.
                            If compare18 < CoordinateZ.GetZ(corner) Then
                                sidePart = pieces(IntTable.GetInt(0))
                            Else
                                sidePart = pieces(IntTable.GetInt(2))
                            End If
                            ' The patch over the last uses the same span rule as the insert patch,
                            ' with the last's mesh and curve as input.
                            Dim lastMesh As Mesh = MeshFactory.Create(BrepArrayConverter.GetBrep(lastPart))(IntTable.GetInt(0))
                            Dim lastPatchInput(IntTable.GetInt(4) - 1) As GeometryBase
                            lastPatchInput(IntTable.GetInt(0)) = lastMesh
                            lastPatchInput(IntTable.GetInt(2)) = CurveCollector.GetCurve(lastPart)
                            Dim lastPatch As Brep = BrepSelector2.ToBrep(FaceExtractor.GetFace(BrepAccess.GetFaces(BrepBuilder.CreatePatch(lastPatchInput, Nothing, CInt(Fix(SingletonHolder465.Round(ValueConverter.GetValue(currentInsert)))), CInt(Fix(SingletonHolder465.Round(SingletonHolder464.RoundTo(ValueConverter.GetValue(currentInsert) / IntTable.GetDouble(58), IntTable.GetInt(0))))), IntTable.GetInt(0) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetDouble(1), IntTable.GetDouble(21), IntTable.GetDouble(21), New Boolean(IntTable.GetInt(5) - 1) {}, IntTable.GetDouble(16))), IntTable.GetInt(0)))
                            Dim splitSide As Brep() = BrepSplitter.Split(sidePart, lastPatch, IntTable.GetDouble(16))
                            ' When the split yields too few pieces for the two indexed reads below,
                            ' a message is shown and the command ends.
                            If splitSide.Length < IntTable.GetInt(4) Then
                                SingletonHolder478.ShowMessage(StringTable.GetString(12211), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(6766))
                                DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
                                commandResult = CType(IntTable.GetInt(1), Result)
                                Return commandResult
                            End If
                            bbox = BoundingBoxFactory.Create(splitSide(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim compare19 As Double = CoordinateZ.GetZ(corner)
                            bbox = BoundingBoxFactory.Create(splitSide(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim sideTop As Brep
                            ' The higher-z piece of the side becomes sideTop.
                            If compare19 > CoordinateZ.GetZ(corner) Then
                                sideTop = splitSide(IntTable.GetInt(0))
                            Else
                                sideTop = splitSide(IntTable.GetInt(2))
                            End If
                            Dim splitTop As Brep()
                            ' The same cutter that trimmed the side is now split by the side brep
                            ' itself.
                            If InsertFlagReaderC.Read(currentInsert) Then
                                splitTop = BrepSplitter.Split(offsetBrep, sideBrep, IntTable.GetDouble(16))
                            Else
                                splitTop = BrepSplitter.Split(BrepSelector2.ToBrep(trimSurface), sideBrep, IntTable.GetDouble(16))
                            End If
                            ' As above, too few pieces shows a message and ends the command.
                            If splitTop.Length < IntTable.GetInt(4) Then
                                SingletonHolder478.ShowMessage(StringTable.GetString(12211), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(6766))
                                DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
                                commandResult = CType(IntTable.GetInt(1), Result)
                                Return commandResult
                            End If
                            bbox = BoundingBoxFactory.Create(splitTop(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim compare20 As Double = PointXReader2.GetX(corner)
                            bbox = BoundingBoxFactory.Create(splitTop(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim topPart As Brep
                            ' The smaller-x piece of the cutter becomes topPart.
                            If compare20 < PointXReader2.GetX(corner) Then
                                topPart = splitTop(IntTable.GetInt(0))
                            Else
                                topPart = splitTop(IntTable.GetInt(2))
                            End If
                            Dim splitPatch As Brep() = BrepSplitter.Split(lastPatch, sideBrep, IntTable.GetDouble(16))
                            ' As above, too few pieces shows a message and ends the command.
                            If splitPatch.Length < IntTable.GetInt(4) Then
                                SingletonHolder478.ShowMessage(StringTable.GetString(12211), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(6766))
                                DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
                                commandResult = CType(IntTable.GetInt(1), Result)
                                Return commandResult
                            End If
                            bbox = BoundingBoxFactory.Create(splitPatch(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim compare21 As Double = PointXReader2.GetX(corner)
                            bbox = BoundingBoxFactory.Create(splitPatch(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
                            corner = BoundingBoxCurveReader.GetCorner(bbox)
                            Dim patchPart As Brep
                            ' The smaller-x piece of the patch becomes patchPart.
                            If compare21 < PointXReader2.GetX(corner) Then
                                patchPart = splitPatch(IntTable.GetInt(0))
                            Else
                                patchPart = splitPatch(IntTable.GetInt(2))
                            End If
                            Dim targetInsert3 As Insert = currentInsert
                            Dim finalParts(IntTable.GetInt(1) - 1) As Brep
                            finalParts(IntTable.GetInt(0)) = sideTop
                            finalParts(IntTable.GetInt(2)) = topPart
                            finalParts(IntTable.GetInt(4)) = patchPart
                            ' The side top, top part and patch part are joined and replace the
                            ' insert's brep.
                            InsertBrepWriter.Write(targetInsert3, BrepJoiner.Join(finalParts, IntTable.GetDouble(16))(IntTable.GetInt(0)))
                        End If
                        ' With flag C off, the insert brep from either sub-branch is cut with
                        ' cutterBrep and written back.
                        If If(InsertFlagReaderC.Read(currentInsert), 1, 0) = IntTable.GetInt(0) Then InsertBrepWriter.Write(currentInsert, BrepBooleanHelper.Apply(doc, InsertBrepReader.Read(currentInsert), cutterBrep, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0))
                        ' The insert's string chooses the orientation. orientedBrep is set only
                        ' when one of these two comparisons matches, and the mirror step below
                        ' duplicates whatever it holds.
                        If SingletonHolder574.Compare(InsertStringReader.Read(currentInsert), StringTable.GetString(12136), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                            ' The source plane runs through the start of curve C and the start and
                            ' end of curve D. It is mapped onto a plane at the origin with normal
                            ' (t21, t13, t13).
                            Dim curvePlane As New Plane(PointReader.GetStart(InsertCurveReaderC.Read(currentInsert)), PointReader.GetStart(InsertCurveReaderD.Read(currentInsert)), AnchorPointReader.GetEnd(InsertCurveReaderD.Read(currentInsert)))
                            Dim alignPlane As New Plane(OriginProvider.GetOrigin(), New Vector3d(IntTable.GetDouble(21), IntTable.GetDouble(13), IntTable.GetDouble(13)))
                            xform = PlaneTransformFactory.Create(curvePlane, alignPlane)
                            orientedBrep = BrepDuplicator.Duplicate(InsertBrepReader.Read(currentInsert))
                            BrepEditor.ApplyTransform(orientedBrep, xform)
                        ElseIf SingletonHolder574.Compare(InsertStringReader.Read(currentInsert), StringTable.GetString(11959), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                            ' This branch uses the extruded surface's edge plane, mapped to an
                            ' origin plane with normal (t13, t13, t27).
                            Dim edgePlane2 As New Plane(PointReader.GetStart(EdgeListIndexer.GetItem(BrepEdgeListReader.GetEdges(BrepSelector2.ToBrep(extrudedSurface)), IntTable.GetInt(0))), AnchorPointReader.GetEnd(EdgeListIndexer.GetItem(BrepEdgeListReader.GetEdges(BrepSelector2.ToBrep(extrudedSurface)), IntTable.GetInt(0))), AnchorPointReader.GetEnd(EdgeListIndexer.GetItem(BrepEdgeListReader.GetEdges(BrepSelector2.ToBrep(extrudedSurface)), IntTable.GetInt(2))))
                            Dim alignPlane2 As New Plane(OriginProvider.GetOrigin(), New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(27)))
                            xform = PlaneTransformFactory.Create(edgePlane2, alignPlane2)
                            orientedBrep = BrepDuplicator.Duplicate(InsertBrepReader.Read(currentInsert))
                            BrepEditor.ApplyTransform(orientedBrep, xform)
                        End If
                        ' The mirror plane is the same as in the shell branch. The duplicate keeps
                        ' the oriented brep unchanged.
                        xform = ShellHolder017.Mirror(New Plane(New Point3d(IntTable.GetDouble(13), IntTable.GetDouble(62), IntTable.GetDouble(13)), UnitVectorProvider.GetVector()))
                        mirroredResult = BrepDuplicator.Duplicate(orientedBrep)
                        BrepEditor.ApplyTransform(mirroredResult, xform)
                        ' Three objects reach the document: the insert brep in place, its oriented
                        ' copy and the mirror of that copy.
                        BrepAdder.Add(DocumentAccess2.GetObjects(doc), InsertBrepReader.Read(currentInsert))
                        BrepAdder.Add(DocumentAccess2.GetObjects(doc), orientedBrep)
                        BrepAdder.Add(DocumentAccess2.GetObjects(doc), mirroredResult)
                    End If
                    ' Redraw is switched back on, then the views are redrawn, and only then is the
                    ' table success result set.
                    DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
                    SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                    commandResult = CType(IntTable.GetInt(0), Result)
                End If
            End If
            ' Every path that does not return early ends here, with whatever result was last
            ' assigned.
            Return commandResult
        End Function
#End Region

    End Class
End Namespace
