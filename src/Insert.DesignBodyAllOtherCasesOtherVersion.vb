' Builds the insert's body solid for two cases, a hand built from four joined brep parts and a
' thumb built from an offset SubD, and stores it through BodyBrepSetter. Both cases first make a
' pre-solid. A patch surface fitted to the outline is then oriented, rebuilt and offset by the
' body thickness, and the pre-solid is split against it. A vertical cutting surface l3, made from
' the move line, trims the pieces, which are then joined or handed to scripted commands.
' OffsetDistance and plusMeshBreps are reused scratch values throughout, so each stage depends on
' the one before it having just set them. Later stages read ab, aMeshBreps, sideSurface and l3, so
' the order of stages cannot change.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry

Partial Public Class Insert
    Function DesignBodyAllOtherCases(doc As Rhino.RhinoDoc, OffsetDistance As Double) As Boolean
        ' su and sv are shared out-parameters for every closest-point query against different
        ' surfaces. They mean something only right after the query that filled them.
        Dim su As Double
        Dim sv As Double
        ' n is the frame at the patch's parameter midpoint. It is refreshed after every swap or
        ' reversal, so each orientation test reads the current surface.
        Dim n As Rhino.Geometry.Plane
        ' ab is assigned only when the extension setting is on. Every later read of it sits inside
        ' a branch that also requires the extension.
        Dim ab As Rhino.Geometry.Brep = Nothing
        Dim plusExtrudeSurface As Rhino.Geometry.Brep = Nothing
        ' lockedBody holds a copy of the body made before the extension stage replaces it. The
        ' locked-area booleans near the end subtract against this copy.
        Dim lockedBody As Rhino.Geometry.Brep = Nothing
        Dim underFaceLeftRight As Rhino.Geometry.Vector3d

        ' pick is the Last record for the current id. Nearly every part, curve, scale and flag
        ' read below comes from it, so both branches and all later stages share the same record.
        Dim pick As Last = SingletonHolder456.GetLast(SingletonHolder455.GetCurrentId())
        Dim UserSettings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetCurrentId())

        ' Both branches must assign presolidbody, because every split after the branch uses it as
        ' either the cutter or the cut body.
        Dim presolidbody As Rhino.Geometry.Brep
        Dim presurface As Rhino.Geometry.Mesh
        Dim extrudebody As Rhino.Geometry.Brep

        ' The False branch builds the pre-solid from four brep parts. The True branch builds it by
        ' offsetting a thumb SubD.
        If SubDEnabledCheck.IsEnabled(pick) = False Then ' hand

            ' The four parts go into the array in a fixed order: left, left-middle, right,
            ' right-middle. The join takes only its first result, so any part that does not join
            ' into that first brep is left out of the pre-solid.
            Dim brepList(3) As Rhino.Geometry.Brep
            brepList(0) = LeftPartReader.GetPart(pick)
            brepList(1) = LeftMiddlePartReader.GetPart(pick)
            brepList(2) = RightPartReader.GetPart(pick)
            brepList(3) = RightMiddlePartReader.GetPart(pick)

            Dim MeshBreps As Rhino.Geometry.Brep = BrepJoiner.Join(brepList, NumericConstants.GetDouble(14))(0)
            ' The joined brep is merged with tolerance constant 21 before any face is queried or
            ' offset.
            BrepMerger.Merge(MeshBreps, NumericConstants.GetDouble(21))

            Dim dist As Double = NumericConstants.GetDouble(17)
            Dim u As Double
            Dim v As Double
            ' closestPt is the plate end projected on the current face, so its distance is
            ' measured per face. Only a pass that beats the running minimum sets the normal,
            ' at the UV of that point on the current face. If nothing beats the starting
            ' limit, underFaceLeftRight stays a zero vector.
            For Each face As Rhino.Geometry.BrepFace In BrepFaceListReader.GetFaces(MeshBreps)
                ' u and v are out-parameters. They are overwritten for each face, and the normal
                ' is read at them only when that face wins the distance test.
                SurfaceClosestPointSetter.ClosestPoint(face, AnchorPointReader.GetEnd(HandPlateReader.GetCurve(pick)), u, v)
                Dim closestPt As Point3d = face.PointAt(u, v)
                If PointDistanceCalculator.Distance(closestPt, AnchorPointReader.GetEnd(HandPlateReader.GetCurve(pick))) < dist Then
                    dist = PointDistanceCalculator.Distance(closestPt, AnchorPointReader.GetEnd(HandPlateReader.GetCurve(pick)))
                    underFaceLeftRight = VectorOps.NormalAt(face, u, v)
                End If
            Next

            ' The sign of the classified normal decides the offset direction. For example, a
            ' classifier result of 0.3 with OffsetDistance 2 gives an offset of -2.
            If VectorAxisClassifierA.Classify(underFaceLeftRight) > 0.0 Then
                OffsetDistance = -OffsetDistance
            End If

            ' Only the first brep returned by the offset is kept.
            presolidbody = BrepOffsetter.Offset(MeshBreps, OffsetDistance, False, False, NumericConstants.GetDouble(21), Nothing, Nothing)(0)

            ' This compares the X of the bounding-box corner of the offset body with that of the
            ' source. If the offset moved the corner further along +X, the offset is redone with
            ' the opposite sign. For example, a source corner at x=10 and an offset corner at x=12
            ' trigger the retry, so the final direction is set by the geometry and not only by the
            ' normal.
            If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(presolidbody, True))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(MeshBreps, True))) Then
                presolidbody = BrepOffsetter.Offset(MeshBreps, -OffsetDistance, False, False, NumericConstants.GetDouble(21), Nothing, Nothing)(0)
            End If

            ' The naked edges of the offset shell are joined into loops. The code then reads the
            ' first two loops, so the shell is expected to have at least two open borders.
            Dim edgeCurves As Rhino.Geometry.Curve() = CurveArrayJoiner.Join(NakedEdgeReader.GetEdges(presolidbody, True, False))

            Dim rc3 As Rhino.Geometry.Curve
            ' Whichever of the first two loops has the lower bounding-box corner Z becomes rc3.
            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(edgeCurves(0), True))) < CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(edgeCurves(1), True))) Then
                rc3 = edgeCurves(0)
            Else
                rc3 = edgeCurves(1)
            End If

            ' The lower loop is extruded straight up along Z by constant 51 to form a wall. It is
            ' then turned into a brep so it can be joined to the shell.
            extrudebody = BrepSelector2.FromSurface(SurfaceExtruder.Extrude(rc3, New Rhino.Geometry.Vector3d(0.0, 0.0, NumericConstants.GetDouble(51))))

            ' Only the first result of joining the shell and the wall is kept, and it is merged
            ' with the same tolerance as the hand parts.
            presolidbody = BrepJoiner.Join(New Rhino.Geometry.Brep() {presolidbody, extrudebody}, NumericConstants.GetDouble(14))(0)
            BrepMerger.Merge(presolidbody, NumericConstants.GetDouble(21))

        Else '//thumb

            ' sub1 is picked from four readers according to two flags, tuck and orthotropic. The
            ' vertex edits below act on whichever SubD the chosen reader returns.
            Dim sub1 As Rhino.Geometry.SubD

            If CurveClassifier.IsTuck(pick) = False Then
                If FlagSettingsReader.IsOrthotropic(pick) = False Then
                    sub1 = ThumbReader.GetThumb(pick)
                Else
                    sub1 = ThumbOrthotropicReader.GetThumb(pick)
                End If
            Else
                If FlagSettingsReader.IsOrthotropic(pick) = False Then
                    sub1 = ThumbTuckReader.GetThumb(pick)
                Else
                    sub1 = ThumbTuckOrthotropicReader.GetThumb(pick)
                End If
            End If

            Dim rc As Rhino.Geometry.Brep = SubDBrepConverter.ToBrep(sub1)

            ' The first surface of the thumb plate brep is the base for the rib that decides which
            ' SubD vertices are moved.
            Dim srf As Rhino.Geometry.Surface = FaceExtractor.GetItem(BrepAccess.GetSurfaces(ThumbPlateReader.GetBrep(pick)), 0)

            ' Each Extend returns a new surface, so the result is reassigned every time. All four
            ' sides use the same length, scale times constant 33. Two of the sides are given as
            ' IsoStatus values cast from NumericConstants integers.
            srf = IsoCurveFactory.Extend(srf, Rhino.Geometry.IsoStatus.South, SingletonHolder468.GetScale(pick) * NumericConstants.GetDouble(33), False)
            srf = IsoCurveFactory.Extend(srf, CType(NumericConstants.GetInt(7), Rhino.Geometry.IsoStatus), SingletonHolder468.GetScale(pick) * NumericConstants.GetDouble(33), False)
            srf = IsoCurveFactory.Extend(srf, CType(NumericConstants.GetInt(6), Rhino.Geometry.IsoStatus), SingletonHolder468.GetScale(pick) * NumericConstants.GetDouble(33), False)
            srf = IsoCurveFactory.Extend(srf, Rhino.Geometry.IsoStatus.West, SingletonHolder468.GetScale(pick) * NumericConstants.GetDouble(33), False)

            ' The extended face is offset into a solid whose distance and tolerance both come from
            ' constant 10, with the distance scaled by the pick scale. Only vertices inside this
            ' rib get lowered.
            Dim thumbFaceRib As Rhino.Geometry.Brep = FaceOffsetter.Offset(BrepFaceItemReader.GetItem(BrepFaceListReader.GetFaces(BrepSelector2.FromSurface(srf)), 0), SingletonHolder468.GetScale(pick) * NumericConstants.GetDouble(10), NumericConstants.GetDouble(10), True, True)

            ' The list collects the indices of the SubD vertices whose control-net point lies
            ' inside the rib.
            Dim list As List(Of Integer) = IntListFactory.Create()

            ' The loop runs from 0 through the vertex count. Find may return Nothing for an index,
            ' which is why the result is checked before use.
            For i As Integer = 0 To VertexCountReader.GetCount(SubDVertexListReader.GetVertices(sub1))

                Dim v1 As Rhino.Geometry.SubDVertex = SubDVertexFinder.Find(SubDVertexListReader.GetVertices(sub1), i)

                If v1 IsNot Nothing Then
                    Dim pt As Point3d = ControlNetPointReader.GetPoint(v1)
                    ' The inside test uses a tolerance of scale times constant 10, with the strict
                    ' flag set to False.
                    If PointInsideChecker.IsInside(thumbFaceRib, pt, SingletonHolder468.GetScale(pick) * NumericConstants.GetDouble(10), False) Then
                        IntListAdder.Add(list, i)
                    End If
                End If

            Next

            ' For each index i, the list is scanned for a match, and each matching vertex is
            ' lowered in Z by OffsetDistance times constant 42. For example, with list {3, 7} only
            ' vertices 3 and 7 move. In this branch OffsetDistance keeps its incoming sign,
            ' because only the hand branch flips it.
            For i As Integer = 0 To VertexCountReader.GetCount(SubDVertexListReader.GetVertices(sub1))
                For Each j As Integer In list
                    If i = j Then
                        Dim v1 As Rhino.Geometry.SubDVertex = SubDVertexFinder.Find(SubDVertexListReader.GetVertices(sub1), i)
                        Dim c As Point3d = ControlNetPointReader.GetPoint(v1)
                        Dim newPoint As New Point3d(PointXReader2.GetX(c), PointYReader2.GetY(c), CoordinateZ.GetZ(c) - OffsetDistance * NumericConstants.GetDouble(42))

                        ' The new control-net point keeps X and Y and changes only Z.
                        SubDVertexMover.SetControlNetPoint(v1, newPoint, True)
                    End If
                Next
            Next

            ' The SubD is refreshed after the vertex moves, so the offset and conversion below
            ' work on the edited control net.
            SubDCacheUpdater.Update(sub1, False)

            ' This follows the same rule as the hand branch. It first tries -OffsetDistance, then
            ' redoes the offset with +OffsetDistance if the bounding-box corner X of the result
            ' grows past that of sub1.
            Dim s_ As Rhino.Geometry.SubD = SubDOffsetter.Offset(sub1, -OffsetDistance, True)

            If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(s_, True))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(sub1, True))) Then
                s_ = SubDOffsetter.Offset(sub1, OffsetDistance, True)
            End If

            presolidbody = SubDBrepConverter.ToBrep(s_)

        End If

        ' Only the first mesh made from the insert's outline brep is used. It seeds the patch
        ' together with the outline curve.
        presurface = MeshFactory.Create(OutlineBrepReader.GetOutline(Me))(0)

        ' The patch has SpanCountReader spans in one direction and the spans divided by constant
        ' 58, rounded, in the other. For example, 20 spans with a divisor of 4 would give 20 by 5.
        ' The four-element Boolean array is left all False. The first surface of the patch brep is
        ' kept.
        Dim surface_ As Rhino.Geometry.Surface = FaceExtractor.GetItem(BrepAccess.GetSurfaces(BrepBuilder.CreatePatch(New Rhino.Geometry.GeometryBase() {presurface, OutlineCurveReader.GetCurve(Me)}, Nothing, CInt(SpanCountReader.GetSpans(Me)), CInt(SingletonHolder464.Compute(SpanCountReader.GetSpans(Me) / NumericConstants.GetDouble(58), 0)), False, True, 2.0, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21), New Boolean(3) {}, NumericConstants.GetDouble(16))), 0)

        Dim d As Interval = SurfaceDomain.GetDomain(surface_, 0)
        Dim d1 As Interval = SurfaceDomain.GetDomain(surface_, 1)

        ' The frame is taken at the centre of both domains. For example, domains [0,4] and [2,6]
        ' are evaluated at (2,4).
        SurfaceTrimmer.FrameAt(surface_, (IntervalAccessor.GetValue(d, 0) + IntervalAccessor.GetValue(d, 1)) / 2.0, (IntervalAccessor.GetValue(d1, 0) + IntervalAccessor.GetValue(d1, 1)) / 2.0, n)

        ' If classifier A gives a smaller absolute value than classifier B on the frame's axis,
        ' the patch is rebuilt with the two span counts swapped and then transposed. The frame is
        ' then recomputed on the new surface.
        If AbsoluteDistanceProvider.Abs(VectorAxisClassifierA.Classify(PlaneAxisGetter.GetAxis(n))) < AbsoluteDistanceProvider.Abs(VectorAxisClassifierB.Classify(PlaneAxisGetter.GetAxis(n))) Then
            surface_ = FaceExtractor.GetItem(BrepAccess.GetSurfaces(BrepBuilder.CreatePatch(New Rhino.Geometry.GeometryBase() {presurface, OutlineCurveReader.GetCurve(Me)}, Nothing, CInt(SingletonHolder464.Compute(SpanCountReader.GetSpans(Me) / NumericConstants.GetDouble(58), 0)), CInt(SpanCountReader.GetSpans(Me)), False, True, 2.0, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21), New Boolean(3) {}, NumericConstants.GetDouble(16))), 0)
            surface_ = SurfaceTransposer.Transpose(surface_)
            d = SurfaceDomain.GetDomain(surface_, 0)
            d1 = SurfaceDomain.GetDomain(surface_, 1)

            SurfaceTrimmer.FrameAt(surface_, (IntervalAccessor.GetValue(d, 0) + IntervalAccessor.GetValue(d, 1)) / 2.0, (IntervalAccessor.GetValue(d1, 0) + IntervalAccessor.GetValue(d1, 1)) / 2.0, n)
        End If

        ' The reversals run in a fixed order: swap first, then u, then v. Each test reads the
        ' frame refreshed by the step before it, so reordering them would test a stale frame.
        If VectorAxisClassifierA.Classify(PlaneAxisGetter.GetAxis(n)) < 0.0 Then
            surface_ = SurfaceReverser.Reverse(surface_, 0)
            d = SurfaceDomain.GetDomain(surface_, 0)
            d1 = SurfaceDomain.GetDomain(surface_, 1)

            SurfaceTrimmer.FrameAt(surface_, (IntervalAccessor.GetValue(d, 0) + IntervalAccessor.GetValue(d, 1)) / 2.0, (IntervalAccessor.GetValue(d1, 0) + IntervalAccessor.GetValue(d1, 1)) / 2.0, n)
        End If

        ' This tests the frame normal rather than the axis, and reverses the v direction when
        ' classifier B is negative.
        If VectorAxisClassifierB.Classify(NormalCalc.GetNormal(n)) < 0.0 Then
            surface_ = SurfaceReverser.Reverse(surface_, 1)
            d = SurfaceDomain.GetDomain(surface_, 0)
            d1 = SurfaceDomain.GetDomain(surface_, 1)

            SurfaceTrimmer.FrameAt(surface_, (IntervalAccessor.GetValue(d, 0) + IntervalAccessor.GetValue(d, 1)) / 2.0, (IntervalAccessor.GetValue(d1, 0) + IntervalAccessor.GetValue(d1, 1)) / 2.0, n)
        End If

        ' The patch is rebuilt as degree 3 in both directions, with point counts from integer
        ' constants 18 and 16.
        surface_ = SurfaceRebuilder.Rebuild(surface_, 3, 3, NumericConstants.GetInt(18), NumericConstants.GetInt(16))

        ' The normal at the point closest to the origin sets the sign of the thickness offset. For
        ' example, a thickness of 3 with a positive classifier-C result becomes -3.
        SurfaceClosestPointSetter.ClosestPoint(surface_, OriginProvider.GetOrigin(), su, sv)
        OffsetDistance = BodyThicknessReader.GetThickness(Me)

        If VectorAxisClassifierC.Classify(VectorOps.NormalAt(surface_, su, sv)) > 0.0 Then
            OffsetDistance = -OffsetDistance
        End If

        ' The oriented patch is offset by the signed thickness, and the result, as a brep, is the
        ' cutter for the first split.
        Dim plusExtrudeBody As Rhino.Geometry.Brep = BrepSelector2.FromSurface(CurveOffsetter2.Offset(surface_, OffsetDistance, NumericConstants.GetDouble(21)))

        ' The offset sheet is split by the pre-solid. If it yields fewer than two pieces, the
        ' build aborts here.
        Dim plusMeshBreps As Rhino.Geometry.Brep() = BrepSplitter.Split(plusExtrudeBody, presolidbody, NumericConstants.GetDouble(14))
        If plusMeshBreps.Length < 2 Then
            MsgBox(StringTable.GetString(93966), MsgBoxStyle.OkOnly, StringTable.GetString(94052))
            Return False
        End If

        Dim aMeshBreps As Rhino.Geometry.Brep
        ' Piece 0 uses the loose bounding box and piece 1 the accurate one. The piece whose corner
        ' X is not larger becomes aMeshBreps. For example, corners at x=8 and x=5 select piece 1.
        If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), False))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
            aMeshBreps = plusMeshBreps(1)
        Else
            aMeshBreps = plusMeshBreps(0)
        End If

        ' With the extension enabled, the first offset sheet is offset again by the extend length.
        ' The sign rule at the origin is the same as for the thickness, and ab is chosen by the
        ' same X-corner test as aMeshBreps.
        If ExtensionSettingReader.UseExtension(Me) Then

            SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetItem(BrepAccess.GetSurfaces(plusExtrudeBody), 0), OriginProvider.GetOrigin(), su, sv)
            OffsetDistance = ExtendLengthReader.GetLength(Me)

            If VectorAxisClassifierC.Classify(VectorOps.NormalAt(FaceExtractor.GetItem(BrepAccess.GetSurfaces(plusExtrudeBody), 0), su, sv)) > 0.0 Then
                OffsetDistance = -OffsetDistance
            End If

            plusExtrudeSurface = BrepSelector2.FromSurface(CurveOffsetter2.Offset(FaceExtractor.GetItem(BrepAccess.GetSurfaces(plusExtrudeBody), 0), OffsetDistance, NumericConstants.GetDouble(21)))

            plusMeshBreps = BrepSplitter.Split(plusExtrudeSurface, presolidbody, NumericConstants.GetDouble(16))
            ' Anything other than exactly two pieces aborts the build.
            If plusMeshBreps.Length <> 2 Then
                MsgBox(StringTable.GetString(94044), MsgBoxStyle.OkOnly, StringTable.GetString(94052))
                Return False
            End If

            If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), False))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                ab = plusMeshBreps(1)
            Else
                ab = plusMeshBreps(0)
            End If
        End If

        Dim l As NurbsCurve = MoveLineReader.GetCurve(Me)
        ' The first intersection of the move line with the plane option supplies the pivot po for
        ' its rotation.
        Dim po As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(l, CurveOptionFactory.Create(), NumericConstants.GetDouble(16)), 0))

        ' The move line is rotated in place about po by the move-line angle. It is then shifted
        ' along -X by the translate value times the scale, divided by constant 0.
        GeometryRotator.Rotate(l, MoveLineAngleReader.GetAngle(Me), NullVectorSource.GetVector(), po)
        SurfaceSetter.Translate(l, New Rhino.Geometry.Vector3d(-MoveLineTranslateReader.GetValue(Me) * SingletonHolder468.GetScale(pick) / NumericConstants.GetDouble(0), 0.0, 0.0))

        ' l3_ is the straight chord between the ends of the moved curve. It is lifted in Z by
        ' constant 265 and extended at both ends by constant 266.
        Dim l3_ As New Line(PointReader.GetStart(l), AnchorPointReader.GetEnd(l))
        Dim moveTransform As Rhino.Geometry.Transform = TransformFactory.Create(New Rhino.Geometry.Vector3d(0.0, 0.0, NumericConstants.GetDouble(265)))
        LineTransformer.Transform(l3_, moveTransform)
        LineExtender.Extend(l3_, NumericConstants.GetDouble(266), NumericConstants.GetDouble(266))

        ' The chord is extruded along Z by constant 267 into l3, the vertical cutter used by every
        ' later X-based trim. It is then rotated about the chord's own direction, around its start
        ' point, by the sweep angle scaled by constants 31 over 32.
        Dim l3 As Rhino.Geometry.Surface = SurfaceExtruder.Extrude(CurveConverter2.ToNurbsCurve(l3_), New Rhino.Geometry.Vector3d(0.0, 0.0, NumericConstants.GetDouble(267)))
        GeometryRotator.Rotate(l3, SweepAngleReader.GetAngle(Me) * NumericConstants.GetDouble(31) / NumericConstants.GetDouble(32), VectorBuilder.Build(VectorFromPointFactory.Create(PointReader.GetStart(l)), VectorFromPointFactory.Create(AnchorPointReader.GetEnd(l))), PointReader.GetStart(l))

        Dim startPt As Point3d = PointReader.GetStart(CurveConverter2.ToNurbsCurve(l3_))
        Dim l4Line As New Line(startPt, New Point3d(PointXReader2.GetX(startPt) + NumericConstants.GetDouble(112), PointYReader2.GetY(startPt), CoordinateZ.GetZ(startPt)))
        Dim l4 As NurbsCurve = CurveConverter2.ToNurbsCurve(l4Line)
        Dim l5 As Rhino.Geometry.Brep = BrepFaceExtruder.Extrude(BrepFaceItemReader.GetItem(BrepFaceListReader.GetFaces(BrepSelector2.FromSurface(l3)), 0), l4, True)

        Dim sideSurface As Rhino.Geometry.Surface
        Dim sideBody As Rhino.Geometry.Brep

        ' In VB, And binds tighter than Or. The test therefore reads as (fold shorter than extend
        ' And not left And extension) Or (no extension And not left). For example, a right side
        ' with extension, fold 2 and extend 5 enters, while any left side skips to the Else
        ' branch.
        If FoldLengthReader.GetLength(Me) < ExtendLengthReader.GetLength(Me) And SideSettingReader.IsLeft(Me) = False And ExtensionSettingReader.UseExtension(Me) Or ExtensionSettingReader.UseExtension(Me) = False And SideSettingReader.IsLeft(Me) = False Then

            Dim offsetCurve As Rhino.Geometry.Curve
            Dim innerCurve As Rhino.Geometry.Curve

            ' With the extension on, the fold offset is measured on ab. Otherwise it is measured
            ' on the first surface of the pick's brep.
            If ExtensionSettingReader.UseExtension(Me) Then

                SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetItem(BrepAccess.GetSurfaces(ab), 0), OriginProvider.GetOrigin(), su, sv)
                ' The fold length is signed by the normal at the point nearest the origin, and a
                ' negative classifier-C result gives a negative length.
                If VectorAxisClassifierC.Classify(VectorOps.NormalAt(FaceExtractor.GetItem(BrepAccess.GetSurfaces(ab), 0), su, sv)) < 0.0 Then
                    OffsetDistance = -FoldLengthReader.GetLength(Me)
                Else
                    OffsetDistance = FoldLengthReader.GetLength(Me)
                End If

                Dim c1_2 As Rhino.Geometry.Curve() = Nothing
                ' Only the first curve where l3 meets ab is used as the section to offset.
                BrepIntersector.Intersect(BrepSelector2.FromSurface(l3), ab, NumericConstants.GetDouble(16), c1_2, Nothing)
                Dim sectionCurve As Rhino.Geometry.Curve = c1_2(0)

                ' The section is offset within ab's first surface by the signed fold length.
                offsetCurve = CurveOnSurfaceOffsetter.Offset(sectionCurve, FaceExtractor.GetItem(BrepAccess.GetSurfaces(ab), 0), OffsetDistance)
                ' CurveDisposer.Apply is called on a curve whenever its start Y is lower than its
                ' end Y. The same test is repeated for each curve before the curves are added.
                If PointYReader2.GetY(PointReader.GetStart(offsetCurve)) < PointYReader2.GetY(AnchorPointReader.GetEnd(offsetCurve)) Then
                    CurveDisposer.Apply(offsetCurve)
                End If

                Dim c1_3 As Rhino.Geometry.Curve() = Nothing
                ' innerCurve is where l3 meets the main body piece aMeshBreps, so both branches
                ' take the inner curve from the same body.
                BrepIntersector.Intersect(BrepSelector2.FromSurface(l3), aMeshBreps, NumericConstants.GetDouble(16), c1_3, Nothing)
                innerCurve = c1_3(0)

                If PointYReader2.GetY(PointReader.GetStart(offsetCurve)) < PointYReader2.GetY(AnchorPointReader.GetEnd(offsetCurve)) Then
                    CurveDisposer.Apply(offsetCurve)
                End If
                If PointYReader2.GetY(PointReader.GetStart(innerCurve)) < PointYReader2.GetY(AnchorPointReader.GetEnd(innerCurve)) Then
                    CurveDisposer.Apply(innerCurve)
                End If
            Else

                SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetItem(BrepAccess.GetSurfaces(BrepArrayConverter.GetBrep(pick)), 0), OriginProvider.GetOrigin(), su, sv)
                If VectorAxisClassifierC.Classify(VectorOps.NormalAt(FaceExtractor.GetItem(BrepAccess.GetSurfaces(BrepArrayConverter.GetBrep(pick)), 0), su, sv)) < 0.0 Then
                    OffsetDistance = -FoldLengthReader.GetLength(Me)
                Else
                    OffsetDistance = FoldLengthReader.GetLength(Me)
                End If

                Dim c1_2 As Rhino.Geometry.Curve() = Nothing
                BrepIntersector.Intersect(BrepSelector2.FromSurface(l3), BrepArrayConverter.GetBrep(pick), NumericConstants.GetDouble(16), c1_2, Nothing)
                Dim sectionCurve As Rhino.Geometry.Curve = c1_2(0)

                offsetCurve = CurveOnSurfaceOffsetter.Offset(sectionCurve, FaceExtractor.GetItem(BrepAccess.GetSurfaces(BrepArrayConverter.GetBrep(pick)), 0), OffsetDistance)
                If PointYReader2.GetY(PointReader.GetStart(offsetCurve)) < PointYReader2.GetY(AnchorPointReader.GetEnd(offsetCurve)) Then
                    CurveDisposer.Apply(offsetCurve)
                End If

                Dim c1_3 As Rhino.Geometry.Curve() = Nothing
                BrepIntersector.Intersect(BrepSelector2.FromSurface(l3), aMeshBreps, NumericConstants.GetDouble(16), c1_3, Nothing)
                innerCurve = c1_3(0)

                If PointYReader2.GetY(PointReader.GetStart(innerCurve)) < PointYReader2.GetY(AnchorPointReader.GetEnd(innerCurve)) Then
                    CurveDisposer.Apply(innerCurve)
                End If
            End If

            ' A single attributes object is renamed before each add, so each of the three objects
            ' gets the name that was set just before its own add call.
            Dim sa As New Rhino.DocObjects.ObjectAttributes()
            AttributeNameSetter.SetName(sa, StringTable.GetString(93872))
            Dim iid1 As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), offsetCurve, sa)
            AttributeNameSetter.SetName(sa, StringTable.GetString(93850))
            Dim iid2 As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), innerCurve, sa)
            AttributeNameSetter.SetName(sa, StringTable.GetString(93920))
            Dim iid4 As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), aMeshBreps, sa)

            ' The command text joins a string-table prefix, the formatted flap width and a
            ' string-table suffix. The object added most recently afterwards is taken as the
            ' command's result, so nothing may be added between this run and the lookup.
            CommandPrompt2.Run(TextFormatter2.Concat(StringTable.GetString(93937), NumberFormatter.Format(FlapWidthReader.GetWidth(Me)), StringTable.GetString(93602)), False)

            Dim iid3 As Guid = ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc)))
            ' TryCast yields Nothing if that object's geometry is not a brep.
            Dim SideFlapBrep As Rhino.Geometry.Brep = TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), iid3)), Rhino.Geometry.Brep)

            ' All four ids are passed to ObjectAddOperator.Apply with True, but only after the
            ' side-flap geometry has been read out of the document.
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid3, True)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid1, True)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid2, True)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid4, True)

            ' The command's first surface is extended on all four sides by constant 24 with the
            ' smooth flag True, so it can cut through the pre-solid.
            sideSurface = FaceExtractor.GetItem(BrepAccess.GetSurfaces(SideFlapBrep), 0)
            sideSurface = IsoCurveFactory.Extend(sideSurface, CType(NumericConstants.GetInt(7), Rhino.Geometry.IsoStatus), NumericConstants.GetDouble(24), True)
            sideSurface = IsoCurveFactory.Extend(sideSurface, CType(NumericConstants.GetInt(6), Rhino.Geometry.IsoStatus), NumericConstants.GetDouble(24), True)
            sideSurface = IsoCurveFactory.Extend(sideSurface, Rhino.Geometry.IsoStatus.South, NumericConstants.GetDouble(24), True)
            sideSurface = IsoCurveFactory.Extend(sideSurface, Rhino.Geometry.IsoStatus.West, NumericConstants.GetDouble(24), True)

            Dim sideExtrude As Rhino.Geometry.Brep = BrepSelector2.FromSurface(sideSurface)

            ' Fewer than two pieces aborts the build. Otherwise sideBody is chosen by the same
            ' X-corner rule as aMeshBreps.
            plusMeshBreps = BrepSplitter.Split(sideExtrude, presolidbody, NumericConstants.GetDouble(16))
            If plusMeshBreps.Length < 2 Then
                MsgBox(StringTable.GetString(93568), MsgBoxStyle.OkOnly, StringTable.GetString(94052))
                Return False
            End If

            If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), False))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                sideBody = plusMeshBreps(1)
            Else
                sideBody = plusMeshBreps(0)
            End If
        Else
            ' Outside the flap case, the side cutter is the first thickness sheet and sideBody is
            ' a copy of aMeshBreps.
            sideSurface = FaceExtractor.GetItem(BrepAccess.GetSurfaces(plusExtrudeBody), 0)
            sideBody = BrepDuplicator.Duplicate(aMeshBreps)
        End If

        ' By precedence this reads as (no extension) Or (extension And locked).
        If ExtensionSettingReader.UseExtension(Me) = False Or ExtensionSettingReader.UseExtension(Me) And LockedAreaReader.IsLocked(Me) Then

            ' The left side cuts with the thickness sheet and the right side with the side
            ' surface, both at the document tolerance.
            If SideSettingReader.IsLeft(Me) Then
                plusMeshBreps = BrepSplitter.Split(presolidbody, plusExtrudeBody, ToleranceProvider2.GetTolerance(doc))
            Else
                plusMeshBreps = BrepSplitter.Split(presolidbody, BrepSelector2.FromSurface(sideSurface), ToleranceProvider2.GetTolerance(doc))
            End If

            Dim lowerBody As Rhino.Geometry.Brep
            ' No count check is made here. The code reads pieces 0 and 1 and keeps the one whose
            ' bounding-box corner Z is lower.
            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), True))) < CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                lowerBody = plusMeshBreps(0)
            Else
                lowerBody = plusMeshBreps(1)
            End If

            ' The first mesh of the pick's brep is lowered by the bottom offset only when that
            ' offset is positive. For example, an offset of 1.5 moves the mesh by -1.5 in Z.
            Dim bottomMesh As Rhino.Geometry.Mesh = MeshFactory.Create(BrepArrayConverter.GetBrep(pick))(0)
            If BottomOffsetReader.GetOffset(pick) > 0.0 Then
                SurfaceSetter.Translate(bottomMesh, New Rhino.Geometry.Vector3d(0.0, 0.0, -BottomOffsetReader.GetOffset(pick)))
            End If

            Dim bottomPatch As Rhino.Geometry.Brep = BrepSelector2.FromSurface(FaceExtractor.GetItem(BrepAccess.GetSurfaces(BrepBuilder.CreatePatch(New Rhino.Geometry.GeometryBase() {bottomMesh, CurveCollector.GetCurve(pick)}, Nothing, CInt(SpanCountReader.GetSpans(Me)), CInt(SingletonHolder464.Compute(SpanCountReader.GetSpans(Me) / NumericConstants.GetDouble(58), 0)), False, True, 2.0, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21), New Boolean(3) {}, NumericConstants.GetDouble(16))), 0))

            Dim bottomSplit As Rhino.Geometry.Brep() = BrepSplitter.Split(lowerBody, bottomPatch, NumericConstants.GetDouble(16))
            ' Fewer than two pieces warns and aborts the build.
            If bottomSplit.Length < 2 Then
                MsgBox(StringTable.GetString(93633), MsgBoxStyle.OkOnly, StringTable.GetString(94052))
                Return False
            End If

            Dim bottomPart As Rhino.Geometry.Brep
            ' Of the two pieces of the lower body, the one with the higher corner Z is kept. For
            ' example, corner Z values of 2 and -1 select piece 0.
            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(bottomSplit(0), True))) > CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(bottomSplit(1), True))) Then
                bottomPart = bottomSplit(0)
            Else
                bottomPart = bottomSplit(1)
            End If

            Dim bodySplit As Rhino.Geometry.Brep()
            ' The cutter sheet itself is split by the pre-solid, and the piece with the lower
            ' corner X becomes the body's side wall.
            If SideSettingReader.IsLeft(Me) Then
                bodySplit = BrepSplitter.Split(plusExtrudeBody, presolidbody, NumericConstants.GetDouble(14))
            Else
                bodySplit = BrepSplitter.Split(BrepSelector2.FromSurface(sideSurface), presolidbody, NumericConstants.GetDouble(14))
            End If

            If bodySplit.Length < 2 Then
                MsgBox(StringTable.GetString(93453), MsgBoxStyle.OkOnly, StringTable.GetString(94052))
                Return False
            End If

            Dim bodyPart As Rhino.Geometry.Brep
            If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(bodySplit(0), True))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(bodySplit(1), True))) Then
                bodyPart = bodySplit(0)
            Else
                bodyPart = bodySplit(1)
            End If

            ' The bottom patch is trimmed by the pre-solid, and the piece with the lower corner X
            ' is kept.
            Dim patchSplit As Rhino.Geometry.Brep() = BrepSplitter.Split(bottomPatch, presolidbody, NumericConstants.GetDouble(16))
            ' This also warns and aborts the build.
            If patchSplit.Length < 2 Then
                MsgBox(StringTable.GetString(93633), MsgBoxStyle.OkOnly, StringTable.GetString(94052))
                Return False
            End If

            Dim patchPart As Rhino.Geometry.Brep
            If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(patchSplit(0), True))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(patchSplit(1), True))) Then
                patchPart = patchSplit(0)
            Else
                patchPart = patchSplit(1)
            End If

            ' On the right side, the bottom, wall and patch are each split by l3 and each keeps
            ' its lower-X piece. The three are then joined, and only the first join result is
            ' kept.
            If SideSettingReader.IsLeft(Me) = False Then

                plusMeshBreps = BrepSplitter.Split(bottomPart, BrepSelector2.FromSurface(l3), NumericConstants.GetDouble(16))

                If plusMeshBreps.Length > 1 Then

                    Dim cutBottom As Rhino.Geometry.Brep
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), True))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                        cutBottom = plusMeshBreps(0)
                    Else
                        cutBottom = plusMeshBreps(1)
                    End If

                    plusMeshBreps = BrepSplitter.Split(bodyPart, BrepSelector2.FromSurface(l3), NumericConstants.GetDouble(16))
                    If plusMeshBreps.Length < 2 Then
                        MsgBox(StringTable.GetString(93517), MsgBoxStyle.OkOnly, StringTable.GetString(94052))
                        Return False
                    End If
                    Dim cutBody As Rhino.Geometry.Brep
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), True))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                        cutBody = plusMeshBreps(0)
                    Else
                        cutBody = plusMeshBreps(1)
                    End If

                    plusMeshBreps = BrepSplitter.Split(patchPart, BrepSelector2.FromSurface(l3), NumericConstants.GetDouble(16))
                    If plusMeshBreps.Length < 2 Then
                        MsgBox(StringTable.GetString(93517), MsgBoxStyle.OkOnly, StringTable.GetString(94052))
                        Return False
                    End If
                    Dim cutPatch As Rhino.Geometry.Brep
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), True))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                        cutPatch = plusMeshBreps(0)
                    Else
                        cutPatch = plusMeshBreps(1)
                    End If

                    BodyBrepSetter.SetBrep(Me, BrepJoiner.Join(New Rhino.Geometry.Brep() {cutBottom, cutBody, cutPatch}, NumericConstants.GetDouble(16))(0))
                    BrepMerger.Merge(BodyBrepReader.GetBrep(Me), NumericConstants.GetDouble(21))

                    ' movedSurface is a copy of l3, so the move here leaves l3 in place for
                    ' every later split and intersection that uses it.
                    Dim movedSurface As Rhino.Geometry.Surface = CType(l3.Duplicate(), Rhino.Geometry.Surface)
                    SurfaceSetter.Translate(movedSurface, New Rhino.Geometry.Vector3d(NumericConstants.GetDouble(27), 0.0, 0.0))
                    ' BrepSweeper.Combine receives the joined body, a copy of l3 moved along X by
                    ' constant 27, and that same vector.
                    BodyBrepSetter.SetBrep(Me, BrepSweeper.Combine(BodyBrepReader.GetBrep(Me), BrepSelector2.FromSurface(movedSurface), New Rhino.Geometry.Vector3d(NumericConstants.GetDouble(27), 0.0, 0.0)))
                Else
                    ' When l3 misses the bottom, a message is shown but the build continues. The
                    ' wall and patch are split by each other, keeping the piece with the smallest
                    ' minimum X, starting from the limit constant 17.
                    MsgBox(StringTable.GetString(93517), MsgBoxStyle.OkOnly, StringTable.GetString(94052))

                    plusMeshBreps = BrepSplitter.Split(bodyPart, patchPart, NumericConstants.GetDouble(14))
                    ' minX is an Integer, so each winning X is rounded by CInt before later pieces
                    ' compare against it. For example, a minimum X of 3.4 is stored as 3, and a
                    ' later piece at 3.2 still counts as smaller.
                    Dim minX As Integer = NumericConstants.GetInt(17)
                    For Each piece As Rhino.Geometry.Brep In plusMeshBreps
                        If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.Create(piece, True))) < minX Then
                            minX = CInt(PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.Create(piece, True))))
                            bodyPart = piece
                        End If
                    Next

                    plusMeshBreps = BrepSplitter.Split(patchPart, bodyPart, NumericConstants.GetDouble(14))
                    minX = NumericConstants.GetInt(17)
                    For Each piece As Rhino.Geometry.Brep In plusMeshBreps
                        If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.Create(piece, True))) < minX Then
                            minX = CInt(PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.Create(piece, True))))
                            patchPart = piece
                        End If
                    Next

                    BodyBrepSetter.SetBrep(Me, BrepJoiner.Join(New Rhino.Geometry.Brep() {bottomPart, bodyPart, patchPart}, NumericConstants.GetDouble(16))(0))
                    BrepMerger.Merge(BodyBrepReader.GetBrep(Me), NumericConstants.GetDouble(21))
                End If
            Else
                ' The left side does no l3 trimming. Its three parts go through a document union
                ' instead.
                Dim partList As List(Of Rhino.Geometry.Brep) = BrepListFactory.Create()
                BrepListAdder.Add(partList, bottomPart)
                BrepListAdder.Add(partList, bodyPart)
                BrepListAdder.Add(partList, patchPart)
                BodyBrepSetter.SetBrep(Me, BrepListUnion.Union(doc, partList))
                BrepMerger.Merge(BodyBrepReader.GetBrep(Me), NumericConstants.GetDouble(21))
            End If
        End If

        If ExtensionSettingReader.UseExtension(Me) Then

            If LockedAreaReader.IsLocked(Me) Then
                ' The body is copied before this stage replaces it, so the locked booleans below
                ' can work from it.
                lockedBody = BrepDuplicator.Duplicate(BodyBrepReader.GetBrep(Me))
            End If

            ' No count check is made here. The pre-solid is split by the extension sheet, and the
            ' piece with the higher corner Z becomes upperPart.
            plusMeshBreps = BrepSplitter.Split(presolidbody, plusExtrudeSurface, NumericConstants.GetDouble(16))
            Dim upperPart As Rhino.Geometry.Brep
            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), True))) > CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                upperPart = plusMeshBreps(0)
            Else
                upperPart = plusMeshBreps(1)
            End If

            plusMeshBreps = BrepSplitter.Split(upperPart, BrepSelector2.FromSurface(sideSurface), NumericConstants.GetDouble(16))
            Dim extPart As Rhino.Geometry.Brep
            ' Piece 0 uses the loose box and piece 1 the accurate one. The piece with the lower Z
            ' is kept.
            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), False))) > CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                extPart = plusMeshBreps(1)
            Else
                extPart = plusMeshBreps(0)
            End If

            ' This applies the same lower-X rule after cutting by l3, and it is repeated below for
            ' sideBody and ab.
            plusMeshBreps = BrepSplitter.Split(extPart, BrepSelector2.FromSurface(l3), NumericConstants.GetDouble(16))
            Dim extCut As Rhino.Geometry.Brep
            If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), True))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                extCut = plusMeshBreps(0)
            Else
                extCut = plusMeshBreps(1)
            End If

            plusMeshBreps = BrepSplitter.Split(sideBody, BrepSelector2.FromSurface(l3), NumericConstants.GetDouble(16))
            Dim sideCut As Rhino.Geometry.Brep
            If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), True))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                sideCut = plusMeshBreps(0)
            Else
                sideCut = plusMeshBreps(1)
            End If

            plusMeshBreps = BrepSplitter.Split(ab, BrepSelector2.FromSurface(l3), NumericConstants.GetDouble(16))
            Dim extBodyCut As Rhino.Geometry.Brep
            If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(0), True))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.Create(plusMeshBreps(1), True))) Then
                extBodyCut = plusMeshBreps(0)
            Else
                extBodyCut = plusMeshBreps(1)
            End If

            ' The three cut pieces are added under their own names. The object added most recently
            ' after the command then becomes both the body id and the body brep.
            Dim Attr As New Rhino.DocObjects.ObjectAttributes()
            AttributeNameSetter.SetName(Attr, StringTable.GetString(93412))
            Dim iid5 As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), extCut, Attr)
            AttributeNameSetter.SetName(Attr, StringTable.GetString(93403))
            Dim iid6 As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), sideCut, Attr)
            AttributeNameSetter.SetName(Attr, StringTable.GetString(93193))
            Dim iid7 As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), extBodyCut, Attr)

            CommandPrompt2.Run(StringTable.GetString(93292), False)

            BodyIdSetter.SetId(Me, ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc))))
            BodyBrepSetter.SetBrep(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), BodyIdReader.GetId(Me))), Rhino.Geometry.Brep))

            ' The id of the new body is passed to ObjectAddOperator.Apply along with the three
            ' part ids, after the body geometry has been read.
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), BodyIdReader.GetId(Me), True)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid5, True)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid6, True)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid7, True)

            If LockedAreaReader.IsLocked(Me) Then
                ' The first box lies on WorldXY. Its X extent runs from constant 43 to scale times
                ' constant 268. It is rotated by constant 18 about the unit vector, around x =
                ' scale times constant 2. Subtracting it from the saved body and unioning the
                ' remainder restores the locked area.
                Dim cutterBox As New Rhino.Geometry.Box(PlaneFactory2.WorldXY(), New Interval(NumericConstants.GetDouble(43), SingletonHolder468.GetScale(pick) * NumericConstants.GetDouble(268)), New Interval(NumericConstants.GetDouble(43), NumericConstants.GetDouble(29)), New Interval(NumericConstants.GetDouble(43), NumericConstants.GetDouble(29)))
                Dim boxBrep As Rhino.Geometry.Brep = BoxBrepConverter.ToBrep(cutterBox)
                GeometryRotator.Rotate(boxBrep, NumericConstants.GetDouble(18), UnitVectorProvider.GetVector(), New Point3d(SingletonHolder468.GetScale(pick) * NumericConstants.GetDouble(2), 0.0, 0.0))

                Dim lockedCut As Rhino.Geometry.Brep = BrepDifference.Subtract(doc, lockedBody, boxBrep)
                BodyBrepSetter.SetBrep(Me, BrepUnion.Union(doc, BodyBrepReader.GetBrep(Me), lockedCut))

                ' The second box sits at the pick's X offset times constant 7 and is turned by the
                ' pick's rotation about its centre. It is filtered against l5, the saved body is
                ' subtracted from it, and the result is unioned onto the body.
                cutterBox = New Rhino.Geometry.Box(New Rhino.Geometry.Plane(New Point3d(SingletonHolder486.GetOffsetX(pick) * NumericConstants.GetDouble(7), 0.0, 0.0), DefaultPlaneFactory.GetVector(), UnitVectorProvider.GetVector()), New Interval(NumericConstants.GetDouble(74), NumericConstants.GetDouble(75)), New Interval(NumericConstants.GetDouble(269), NumericConstants.GetDouble(270)), New Interval(0.0, NumericConstants.GetDouble(270)))
                Dim sideBoxBrep As Rhino.Geometry.Brep = BoxBrepConverter.ToBrep(cutterBox)
                GeometryRotator.Rotate(sideBoxBrep, SingletonHolder519.GetRotation(pick), NullVectorSource.GetVector(), RotationCenterReader.GetCenter(pick))
                sideBoxBrep = BrepIntersectionFilter.Apply(doc, sideBoxBrep, l5, False, False)

                Dim lockedSide As Rhino.Geometry.Brep = BrepDifference.Subtract(doc, sideBoxBrep, lockedBody)
                BodyBrepSetter.SetBrep(Me, BrepUnion.Union(doc, BodyBrepReader.GetBrep(Me), lockedSide))
            End If
        End If

        If SubDEnabledCheck.IsEnabled(pick) Then
            Dim thumbBody As Rhino.Geometry.Brep = BrepDuplicator.Duplicate(BodyBrepReader.GetBrep(Me))
            For attempt As Integer = 0 To 2
                Dim fitted As Rhino.Geometry.Brep
                If FlagSettingsReader.IsOrthotropic(pick) = False Then
                    If CurveClassifier.IsTuck(pick) = False Then
                        fitted = ThumbBodyFitter.Fit(doc, ThumbReader.GetThumb(pick), thumbBody)
                    Else
                        fitted = ThumbBodyFitter.Fit(doc, ThumbTuckReader.GetThumb(pick), thumbBody)
                    End If
                Else
                    If CurveClassifier.IsTuck(pick) = False Then
                        fitted = ThumbBodyFitter.Fit(doc, ThumbOrthotropicReader.GetThumb(pick), thumbBody)
                    Else
                        fitted = ThumbBodyFitter.Fit(doc, ThumbTuckOrthotropicReader.GetThumb(pick), thumbBody)
                    End If
                End If

                If fitted Is Nothing Then
                    SurfaceSetter.Translate(thumbBody, New Rhino.Geometry.Vector3d(0.0, 0.0, NumericConstants.GetDouble(26)))
                Else
                    BodyBrepSetter.SetBrep(Me, fitted)
                    Exit For
                End If
            Next
        End If

        ' Rim trimming runs only on a right side with the extension and trimming both enabled,
        ' which also guarantees that ab is set.
        If SideSettingReader.IsLeft(Me) = False And ExtensionSettingReader.UseExtension(Me) And TrimSettingReader.IsTrimEnabled(Me) Then
            Dim paramA As Double
            Dim paramB As Double
            Dim rimCurves As Rhino.Geometry.Curve() = Nothing
            Dim hitPoints As Point3d() = Nothing

            BrepIntersector.Intersect(ab, BrepSelector2.FromSurface(l3), NumericConstants.GetDouble(10), rimCurves, Nothing)
            ' Only the first intersection curve is used. CurveDisposer.Apply is called on it when
            ' its start Y is positive.
            Dim leftRim As Rhino.Geometry.Curve = rimCurves(0)
            If PointYReader2.GetY(PointReader.GetStart(leftRim)) > 0.0 Then
                CurveDisposer.Apply(leftRim)
            End If
            ' The rim is extended smoothly at both ends by constant 24 before being intersected
            ' with the pick's boundary. The code reads the first two hit points, so at least two
            ' are expected.
            leftRim = CurveExtender.Extend(leftRim, Rhino.Geometry.CurveEnd.Both, NumericConstants.GetDouble(24), Rhino.Geometry.CurveExtensionStyle.Smooth)

            CurveSplitter4.Intersect(leftRim, SingletonHolder49.GetBoundary(pick), NumericConstants.GetDouble(14), Nothing, hitPoints)
            CurveParameterFinder.FindParameter(leftRim, hitPoints(0), paramA)
            CurveParameterFinder.FindParameter(leftRim, hitPoints(1), paramB)
            ' The trim always runs from the smaller parameter to the larger. For example, hits at
            ' 5.2 and 1.7 trim the curve to [1.7, 5.2].
            If paramA < paramB Then
                leftRim = CurveTrimmer.Trim(leftRim, paramA, paramB)
            Else
                leftRim = CurveTrimmer.Trim(leftRim, paramB, paramA)
            End If
            leftRim = CurveOffsetter.Process(leftRim, NumericConstants.GetInt(11), 3, False)

            ' The second rim repeats the same steps against the pick's brep instead of ab.
            BrepIntersector.Intersect(BrepArrayConverter.GetBrep(pick), BrepSelector2.FromSurface(l3), NumericConstants.GetDouble(10), rimCurves, Nothing)
            Dim rightRim As Rhino.Geometry.Curve = rimCurves(0)
            If PointYReader2.GetY(PointReader.GetStart(rightRim)) > 0.0 Then
                CurveDisposer.Apply(rightRim)
            End If
            rightRim = CurveExtender.Extend(rightRim, Rhino.Geometry.CurveEnd.Both, NumericConstants.GetDouble(24), Rhino.Geometry.CurveExtensionStyle.Smooth)

            CurveSplitter4.Intersect(rightRim, SingletonHolder49.GetBoundary(pick), NumericConstants.GetDouble(14), Nothing, hitPoints)
            CurveParameterFinder.FindParameter(rightRim, hitPoints(0), paramA)
            CurveParameterFinder.FindParameter(rightRim, hitPoints(1), paramB)
            If paramA < paramB Then
                rightRim = CurveTrimmer.Trim(rightRim, paramA, paramB)
            Else
                rightRim = CurveTrimmer.Trim(rightRim, paramB, paramA)
            End If
            rightRim = CurveOffsetter.Process(rightRim, NumericConstants.GetInt(11), 3, False)

            Dim rimAttr As Rhino.DocObjects.ObjectAttributes
            rimAttr = New Rhino.DocObjects.ObjectAttributes()
            rimAttr = New Rhino.DocObjects.ObjectAttributes()
            AttributeNameSetter.SetName(rimAttr, StringTable.GetString(92967))
            Dim iid8 As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), leftRim, rimAttr)
            AttributeNameSetter.SetName(rimAttr, StringTable.GetString(92943))
            Dim iid9 As Guid = ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), rightRim, rimAttr)
            AttributeNameSetter.SetName(rimAttr, StringTable.GetString(92953))
            ' The two rims and the current body are added under their names before the command
            ' runs. The command text embeds scale times constant 8.
            Dim iid10 As Guid = MeshBuilder.AddBrep(DocumentAccess2.GetObjects(doc), BodyBrepReader.GetBrep(Me), rimAttr)

            CommandPrompt2.Run(TextFormatter2.Concat(StringTable.GetString(93036), NumberFormatter.Format(SingletonHolder468.GetScale(pick) * NumericConstants.GetDouble(8)), StringTable.GetString(93602)), False)

            Dim iid11 As Guid = ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc)))
            BodyBrepSetter.SetBrep(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), iid11)), Rhino.Geometry.Brep))

            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid11, True)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid10, True)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid8, True)
            ObjectAddOperator.Apply(DocumentAccess2.GetObjects(doc), iid9, True)
        End If

        ' An invalid body only shows a message. Execution still reaches Return True.
        If BrepValidityChecker.IsValid(BodyBrepReader.GetBrep(Me)) = False Then
            MsgBox(StringTable.GetString(92866), MsgBoxStyle.OkOnly, StringTable.GetString(94052))
        End If

        Return True
    End Function
End Class
