' Builds the sandal body solid for an Insert and runs its option steps. DesignSandalBody reads the
' insole from a shared singleton, patches it into surfaces, and builds a front cutter and a
' boundary wall. It splits these pieces against each other, picking each piece by comparing
' bounding-box coordinates, stores three parts through setters and joins them. Unless the design
' code matches one table string, it also trims two boundary segments into slot solids and combines
' them with the body before storing the production body. ApplyOptions runs twelve option steps,
' either filtered by the resolved object kind key or all in order with two gates.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect
Imports Rhino.DocObjects

Partial Public Class Insert

    ''' <summary>
    ''' The result is stored, not returned: the three body-part setters and ProductionBodySetter
    ''' receive the geometry, and the Boolean returned comes from a table value. The body parts are
    ''' written through the A, B and C setters and read back through their getters before the join,
    ''' so those setters must run first. Each indexed read of a split or join result expects at
    ''' least the indexed pieces to exist; fewer pieces make the read fail.
    ''' </summary>
    Public Function DesignSandalBody(ByVal doc As RhinoDoc, ByVal ForPostProcessing As Boolean) As Boolean
        'Obtain the insole mesh and the boundary curve of the insole.
        Dim InsoleMesh As Mesh = MeshFactory.CreateFromBrep(BrepConverter.ToBrep(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())))(DataTables.GetInt(0))
        ' The boundary comes from the same singleton brep as the mesh, so both describe the same
        ' insole. The edges are joined, the joined curve at the table index is taken and then
        ' offset using table parameters.
        Dim InsoleBoundary As NurbsCurve = CurveOffsetter.Offset(CurveArrayJoiner.Join(EdgeCurveReader.GetEdges(BrepConverter.ToBrep(SingletonHolder457.GetValue(SingletonHolder455.GetInstance()))))(DataTables.GetInt(0)), DataTables.GetInt(36), DataTables.GetInt(1), DataTables.GetInt(0) <> 0)

        'Patch the insole mesh and its boundary into surfaces.
        Dim SandalPrep() As GeometryBase = New GeometryBase(DataTables.GetInt(4) - 1) {}
        ' Mesh and boundary go into fixed slots of the array, and the patch is fitted to both.
        SandalPrep(DataTables.GetInt(0)) = InsoleMesh
        SandalPrep(DataTables.GetInt(2)) = InsoleBoundary
        ' Firstprepback and Lastprepback are built from the same inputs and differ only in the
        ' fifth argument. Firstprepback later cuts the wall and is itself split; Lastprepback is
        ' used only to read a curve for the new boundary.
        Dim Firstprepback As Brep = BrepBuilder.CreatePatch(SandalPrep, Nothing, DataTables.GetInt(15), DataTables.GetInt(15), DataTables.GetInt(0) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetDouble(53), DataTables.GetDouble(21), DataTables.GetDouble(21), New Boolean(DataTables.GetInt(5) - 1) {}, DataTables.GetDouble(16))
        Dim LastPrep() As GeometryBase = New GeometryBase(DataTables.GetInt(4) - 1) {}
        LastPrep(DataTables.GetInt(0)) = InsoleMesh
        LastPrep(DataTables.GetInt(2)) = InsoleBoundary
        ' Only this patch's curve feeds the wall boundary, so its setting decides the outline that
        ' the wall and the slots follow.
        Dim Lastprepback As Brep = BrepBuilder.CreatePatch(LastPrep, Nothing, DataTables.GetInt(15), DataTables.GetInt(15), DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetDouble(53), DataTables.GetDouble(21), DataTables.GetDouble(21), New Boolean(DataTables.GetInt(5) - 1) {}, DataTables.GetDouble(16))

        'Build a surface to cut the front end off the body.
        InsoleBoundary = CurveOffsetter.Offset(CurveListItem.GetItem(BrepCurveReader.GetCurves(Lastprepback), DataTables.GetInt(0)), DataTables.GetInt(36), DataTables.GetInt(1), DataTables.GetInt(0) <> 0)
        ' Q, R and QR3 are the start of HelpLine. QR3 places it below the insole by the 3-point
        ' height plus the insole thickness.
        Dim Q As Double = DataTables.GetDouble(51)
        Dim R As Double = DataTables.GetDouble(13)
        ' The same expression is evaluated again for the end Z of HelpLine, so both ends share one
        ' height.
        Dim QR3 As Double = -HeightOf3PointAccessor.GetValue(Me) - InsoleThicknessReader.GetThickness(SingletonHolder457.GetValue(SingletonHolder455.GetInstance()))
        ' Probe supplies only the X of the line's end. Both ends share R as Y and QR3 as Z, so
        ' HelpLine runs purely along X, from Q to the X of insert curve A's point.
        Dim Probe As Point3d = PointReader.GetPoint(InsertCurveReaderA.GetCurve(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())))
        Dim HelpLine As Line = New Line(Q, R, QR3, PointXReader2.GetValue(Probe), DataTables.GetDouble(13), -HeightOf3PointAccessor.GetValue(Me) - InsoleThicknessReader.GetThickness(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())))
        Dim EndHelper As NurbsCurve = CurveConverter2.ToNurbsCurve(HelpLine)
        Dim InsoleSurf As Surface = FaceExtractor.GetFace(BrepAccess.GetFaces(BrepConverter.ToBrep(SingletonHolder457.GetValue(SingletonHolder455.GetInstance()))), DataTables.GetInt(0))
        Dim U As Double
        Dim V As Double
        ' U and V receive the insole-surface parameters closest to insert curve D's anchor point;
        ' the surface normal is read there.
        SurfaceClosestPointSetter.ClosestPoint(InsoleSurf, AnchorPointReader.GetPoint(InsertCurveReaderD.GetCurve(SingletonHolder457.GetValue(SingletonHolder455.GetInstance()))), U, V)
        Dim DirVect As Vector3d = VectorOps.NormalAt(InsoleSurf, U, V)
        ' The normal is normalized only when its angle to the vector from NullVectorSource exceeds
        ' the table threshold.
        If VectorAngleCalculator.Angle(DirVect, NullVectorSource.GetVector()) > DataTables.GetDouble(13) Then VectorNormalizer.Normalize(DirVect)
        ' XY keeps the normal's X and Z components from the two classifiers and replaces Y with a
        ' table value. ST is a copy of it.
        Dim XY As New Vector3d(VectorAxisClassifierA.GetValue(DirVect), DataTables.GetDouble(13), VectorAxisClassifierC.GetValue(DirVect))
        Dim ST As New Vector3d(XY)
        ' The shift length is the insole thickness plus the insert thickness. For example, 3 and 2
        ' scale ST by 5.
        Dim Shift As Vector3d = VectorScaler3.Multiply(InsoleThicknessReader.GetThickness(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())) + InsertThicknessAccessor.GetValue(Me), ST)
        ' UV is insert curve D's anchor point moved by Shift. It becomes the far point of the
        ' interpolated cutting curve.
        Dim UV As Point3d = MidpointCalculator.Add(AnchorPointReader.GetPoint(InsertCurveReaderD.GetCurve(SingletonHolder457.GetValue(SingletonHolder455.GetInstance()))), Shift)
        Dim CutPoints() As Point3d = New Point3d(DataTables.GetInt(4) - 1) {}
        CutPoints(DataTables.GetInt(0)) = AnchorPointReader.GetPoint(EndHelper)
        CutPoints(DataTables.GetInt(2)) = UV
        ' The cutting curve is interpolated through HelpLine's anchor point and UV. Knot style,
        ' degree and end tangent come from table values and the default plane.
        Dim IntersectionCurve As Curve = CurveInterpolator.Create(CutPoints, DataTables.GetInt(1), CType(DataTables.GetInt(2), CurveKnotStyle), DefaultPlaneFactory.GetDefault(), New Vector3d())
        ' The curve is extended at the CurveEnd chosen by table, by a table length, so it reaches
        ' past the body after the join.
        IntersectionCurve = CurveExtender.Extend(IntersectionCurve, CType(DataTables.GetInt(4), CurveEnd), DataTables.GetDouble(38), CType(DataTables.GetInt(0), CurveExtensionStyle))
        Dim CrvArray() As Curve = New Curve(DataTables.GetInt(4) - 1) {}
        CrvArray(DataTables.GetInt(0)) = EndHelper
        CrvArray(DataTables.GetInt(2)) = IntersectionCurve
        ' EndHelper and the extended curve are joined, and the joined curve at the table index
        ' becomes the cutter profile.
        Dim CutterCurve As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.Join(CrvArray)(DataTables.GetInt(0)))
        ' FrontCutter uses the table value in the Y slot of both its extrusion vector and its
        ' move. SemiBox below uses it in the Z slot instead.
        Dim FrontCutter As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(CutterCurve, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(20), DataTables.GetDouble(13))))
        BrepMover.Move(FrontCutter, DataTables.GetDouble(13), DataTables.GetDouble(65), DataTables.GetDouble(13))

        'Extrude the boundary into a wall.
        Dim ExtrudedSurfaceCurve As Curve = CurveFactory.Create(InsoleBoundary, PlaneFactory2.GetPlane())
        ' The planar curve from the insole boundary is offset with the same table parameters as
        ' the first boundary. It is kept for the slot steps later on.
        ExtrudedSurfaceCurve = CurveOffsetter.Offset(ExtrudedSurfaceCurve, DataTables.GetInt(36), DataTables.GetInt(1), DataTables.GetInt(0) <> 0)
        ' SemiBox is the extruded wall. Its move matches the later slot moves, so the slots share
        ' its vertical range.
        Dim SemiBox As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(ExtrudedSurfaceCurve, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(20))))
        BrepMover.Move(SemiBox, DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(65))

        ' SemiBox is split by the first patch. For each of the two indexed pieces, the Z of the
        ' point from BoundingBoxCurveReader is compared.
        Dim ExtrudedBoundary() As Brep = BrepSplitter.Split(SemiBox, Firstprepback, DataTables.GetDouble(16))
        Dim HelpMat As BoundingBox = BoundingBoxFactory.GetBoundingBox(ExtrudedBoundary(DataTables.GetInt(0)), DataTables.GetInt(2) <> 0)
        Probe = BoundingBoxCurveReader.GetPoint(HelpMat)
        Dim FMV As Double = CoordinateZ.GetValue(Probe)
        HelpMat = BoundingBoxFactory.GetBoundingBox(ExtrudedBoundary(DataTables.GetInt(2)), DataTables.GetInt(2) <> 0)
        Probe = BoundingBoxCurveReader.GetPoint(HelpMat)
        Dim WallBody As Brep
        ' The piece with the smaller Z becomes WallBody. On a tie, the piece at the second index
        ' is taken.
        If FMV < CoordinateZ.GetValue(Probe) Then
            WallBody = ExtrudedBoundary(DataTables.GetInt(0))
        Else
            WallBody = ExtrudedBoundary(DataTables.GetInt(2))
        End If

        ' WallBody is split by FrontCutter. Here the rule is reversed: the piece with the larger Z
        ' becomes body part A, and a tie again picks the second index.
        Dim ExtrudedNegative() As Brep = BrepSplitter.Split(WallBody, FrontCutter, DataTables.GetDouble(16))
        HelpMat = BoundingBoxFactory.GetBoundingBox(ExtrudedNegative(DataTables.GetInt(0)), DataTables.GetInt(2) <> 0)
        Probe = BoundingBoxCurveReader.GetPoint(HelpMat)
        FMV = CoordinateZ.GetValue(Probe)
        HelpMat = BoundingBoxFactory.GetBoundingBox(ExtrudedNegative(DataTables.GetInt(2)), DataTables.GetInt(2) <> 0)
        Probe = BoundingBoxCurveReader.GetPoint(HelpMat)
        If FMV > CoordinateZ.GetValue(Probe) Then
            BodyPartASetter.SetValue(Me, ExtrudedNegative(DataTables.GetInt(0)))
        Else
            BodyPartASetter.SetValue(Me, ExtrudedNegative(DataTables.GetInt(2)))
        End If

        ' FrontCutter is split by SemiBox. The piece whose bounding-box point has the smaller X
        ' becomes body part B, and a tie picks the second index.
        Dim CutterPieces() As Brep = BrepSplitter.Split(FrontCutter, SemiBox, DataTables.GetDouble(16))
        HelpMat = BoundingBoxFactory.GetBoundingBox(CutterPieces(DataTables.GetInt(0)), DataTables.GetInt(2) <> 0)
        Probe = BoundingBoxCurveReader.GetPoint(HelpMat)
        FMV = PointXReader2.GetValue(Probe)
        HelpMat = BoundingBoxFactory.GetBoundingBox(CutterPieces(DataTables.GetInt(2)), DataTables.GetInt(2) <> 0)
        Probe = BoundingBoxCurveReader.GetPoint(HelpMat)
        If FMV < PointXReader2.GetValue(Probe) Then
            BodyPartBSetter.SetValue(Me, CutterPieces(DataTables.GetInt(0)))
        Else
            BodyPartBSetter.SetValue(Me, CutterPieces(DataTables.GetInt(2)))
        End If

        ' The first patch is split by SemiBox with the same smaller-X rule, and the result becomes
        ' body part C, the floor of the body.
        Dim PatchPieces() As Brep = BrepSplitter.Split(Firstprepback, SemiBox, DataTables.GetDouble(16))
        HelpMat = BoundingBoxFactory.GetBoundingBox(PatchPieces(DataTables.GetInt(0)), DataTables.GetInt(2) <> 0)
        Probe = BoundingBoxCurveReader.GetPoint(HelpMat)
        FMV = PointXReader2.GetValue(Probe)
        HelpMat = BoundingBoxFactory.GetBoundingBox(PatchPieces(DataTables.GetInt(2)), DataTables.GetInt(2) <> 0)
        Probe = BoundingBoxCurveReader.GetPoint(HelpMat)
        If FMV < PointXReader2.GetValue(Probe) Then
            BodyPartCSetter.SetValue(Me, PatchPieces(DataTables.GetInt(0)))
        Else
            BodyPartCSetter.SetValue(Me, PatchPieces(DataTables.GetInt(2)))
        End If

        'Join the pieces into the body.
        Dim JoinArray() As Brep = New Brep(DataTables.GetInt(1) - 1) {}
        ' The parts are read back through the getters, so the values the setters just stored are
        ' the ones joined.
        JoinArray(DataTables.GetInt(0)) = BodyPartAGetter.GetValue(Me)
        JoinArray(DataTables.GetInt(2)) = BodyPartBGetter.GetValue(Me)
        JoinArray(DataTables.GetInt(4)) = BodyPartCGetter.GetValue(Me)
        ' Only the joined brep at the table index is kept. Any further result of the join is
        ' dropped.
        Dim SandalBody As Brep = BrepJoiner.Join(JoinArray, DataTables.GetDouble(16))(DataTables.GetInt(0))

        ' Slots are cut only when the design code differs from this table string. Otherwise the
        ' production body is the duplicated joined body.
        If DesignCodeAccessor.GetValue(Me) <> StringTable.Get(96534) Then
            'Split the boundary into its two sides.
            Dim Crossings As CurveIntersections = CurvePlaneIntersector.Intersect(ExtrudedSurfaceCurve, CurveOptionFactory.Create(), DataTables.GetDouble(16))
            Dim StartParam As Double
            Dim EndParam As Double
            ' StartParam and EndParam are the boundary parameters closest to the two intersection
            ' points.
            CurveParameterFinder.ClosestPoint(ExtrudedSurfaceCurve, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(Crossings, DataTables.GetInt(0))), StartParam)
            CurveParameterFinder.ClosestPoint(ExtrudedSurfaceCurve, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(Crossings, DataTables.GetInt(2))), EndParam)
            ' The seam is moved to StartParam before splitting, so the split at both parameters
            ' gives two halves that meet at those points.
            ParameterSetter.SetSeam(ExtrudedSurfaceCurve, StartParam)
            Dim SplitCurve As Curve = ExtrudedSurfaceCurve
            Dim SplitParams() As Double = New Double(DataTables.GetInt(4) - 1) {}
            SplitParams(DataTables.GetInt(0)) = StartParam
            SplitParams(DataTables.GetInt(2)) = EndParam
            Dim Halves() As Curve = CurveSplitter2.Split(SplitCurve, SplitParams)
            ' The halves are ranked by the Y of their bounding-box minimum. The bounding box here
            ' uses a different flag from the body steps.
            HelpMat = BoundingBoxFactory.GetBoundingBox(Halves(DataTables.GetInt(0)), DataTables.GetInt(0) <> 0)
            Probe = BoundingBoxMin.GetPoint(HelpMat)
            Dim FirstY As Double = PointYReader2.GetValue(Probe)
            HelpMat = BoundingBoxFactory.GetBoundingBox(Halves(DataTables.GetInt(2)), DataTables.GetInt(0) <> 0)
            Probe = BoundingBoxMin.GetPoint(HelpMat)
            Dim LowerHalf As NurbsCurve
            Dim UpperHalf As NurbsCurve
            ' The half with the smaller minimum Y becomes LowerHalf. On a tie, the half at the
            ' second index becomes LowerHalf.
            If FirstY < PointYReader2.GetValue(Probe) Then
                LowerHalf = Halves(DataTables.GetInt(0))
                UpperHalf = Halves(DataTables.GetInt(2))
            Else
                LowerHalf = Halves(DataTables.GetInt(2))
                UpperHalf = Halves(DataTables.GetInt(0))
            End If
            Probe = PointReader.GetPoint(UpperHalf)
            Dim UpperEndX As Double = PointXReader2.GetValue(Probe)
            Probe = AnchorPointReader.GetPoint(UpperHalf)
            ' CurveDisposer.Apply runs on a half only when its PointReader point has a larger X
            ' than its anchor point. Each half is tested on its own.
            If UpperEndX > PointXReader2.GetValue(Probe) Then CurveDisposer.Apply(UpperHalf)
            Probe = PointReader.GetPoint(LowerHalf)
            Dim LowerEndX As Double = PointXReader2.GetValue(Probe)
            Probe = AnchorPointReader.GetPoint(LowerHalf)
            If LowerEndX > PointXReader2.GetValue(Probe) Then CurveDisposer.Apply(LowerHalf)

            'Find the slot segment on the first side.
            Probe = AnchorPointReader.GetPoint(InsertCurveReaderB.GetCurve(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())))
            ' The upper cut sits at insert curve B's anchor X plus UpperCutOffset. For example, an
            ' anchor X of 40 and an offset of 5 put the cut line at X = 45.
            Dim UpperCutX As Double = PointXReader2.GetValue(Probe) + UpperCutOffsetAccessor.GetValue(Me)
            ' The cut line runs along Y between two table values at a fixed X and Z. Its first
            ' intersection with UpperHalf gives MidParam.
            Dim CutLine As Line = New Line(UpperCutX, DataTables.GetDouble(39), DataTables.GetDouble(13), UpperCutX, DataTables.GetDouble(17), DataTables.GetDouble(13))
            Dim MidParam As Double
            CurveParameterFinder.ClosestPoint(UpperHalf, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(CutLine), UpperHalf, DataTables.GetDouble(16), DataTables.GetDouble(16)), DataTables.GetInt(0))), MidParam)
            ' UpperStart runs from StartParam, taken on the full boundary, to MidParam. Only its
            ' length is used, in the length-based branch.
            Dim UpperStart As Curve = CurveTrimmer.Trim(UpperHalf, StartParam, MidParam)
            Dim UpperSegment As NurbsCurve
            Dim LastParam As Double
            ' When UpperLength equals the table value, the segment ends at an X limit line.
            ' Otherwise it ends at a set distance along the curve.
            If UpperLengthAccessor.GetValue(Me) = DataTables.GetDouble(13) Then
                Dim UpperLimitX As Double
                ' The limit is insert curve A's anchor X plus or minus the scale times a table
                ' factor, depending on the design code. If neither code matches, UpperLimitX keeps
                ' its default of zero.
                If DesignCodeAccessor.GetValue(Me) = StringTable.Get(96628) Then
                    Probe = AnchorPointReader.GetPoint(InsertCurveReaderA.GetCurve(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())))
                    UpperLimitX = PointXReader2.GetValue(Probe) + ScaleCalculator.GetScale(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * DataTables.GetDouble(15)
                ElseIf DesignCodeAccessor.GetValue(Me) = StringTable.Get(96583) Then
                    Probe = AnchorPointReader.GetPoint(InsertCurveReaderA.GetCurve(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())))
                    UpperLimitX = PointXReader2.GetValue(Probe) - ScaleCalculator.GetScale(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * DataTables.GetDouble(15)
                End If
                Dim UpperLimitLine As Line = New Line(UpperLimitX, DataTables.GetDouble(39), DataTables.GetDouble(13), UpperLimitX, DataTables.GetDouble(17), DataTables.GetDouble(13))
                CurveParameterFinder.ClosestPoint(UpperHalf, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(UpperLimitLine), UpperHalf, DataTables.GetDouble(16), DataTables.GetDouble(16)), DataTables.GetInt(0))), LastParam)
                UpperSegment = CurveTrimmer.Trim(UpperHalf, MidParam, LastParam)
            Else
                ' LastParam is found at arc length UpperLength plus the length of UpperStart along
                ' UpperHalf. For example, 20 and 30 give the point 50 along the curve.
                CurveParameterFinder.ClosestPoint(UpperHalf, CurveParameterPoint.PointAtLength(UpperHalf, UpperLengthAccessor.GetValue(Me) + CurveLengthCalculator.GetLength(UpperStart)), LastParam)
                UpperSegment = CurveTrimmer.Trim(UpperHalf, MidParam, LastParam)
            End If

            'Find the slot segment on the second side.
            Probe = PointReader.GetPoint(InsertCurveReaderB.GetCurve(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())))
            ' The lower side mirrors the upper one but uses insert curve B's PointReader point and
            ' LowerCutOffset. MidParam and LastParam are reused once the upper segment is trimmed.
            Dim LowerCutX As Double = PointXReader2.GetValue(Probe) + LowerCutOffsetAccessor.GetValue(Me)
            CutLine = New Line(LowerCutX, DataTables.GetDouble(39), DataTables.GetDouble(13), LowerCutX, DataTables.GetDouble(17), DataTables.GetDouble(13))
            CurveParameterFinder.ClosestPoint(LowerHalf, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(CutLine), LowerHalf, DataTables.GetDouble(16), DataTables.GetDouble(16)), DataTables.GetInt(0))), MidParam)
            Dim LowerStart As Curve = CurveTrimmer.Trim(LowerHalf, StartParam, MidParam)
            Dim LowerSegment As NurbsCurve
            ' In the X-limit branch the lower side uses insert curve C for its limit, with the
            ' same plus or minus rule by design code.
            If LowerLengthAccessor.GetValue(Me) = DataTables.GetDouble(13) Then
                Dim LowerLimitX As Double
                If DesignCodeAccessor.GetValue(Me) = StringTable.Get(96628) Then
                    Probe = AnchorPointReader.GetPoint(InsertCurveReaderC.GetCurve(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())))
                    LowerLimitX = PointXReader2.GetValue(Probe) + ScaleCalculator.GetScale(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * DataTables.GetDouble(15)
                ElseIf DesignCodeAccessor.GetValue(Me) = StringTable.Get(96583) Then
                    Probe = AnchorPointReader.GetPoint(InsertCurveReaderC.GetCurve(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())))
                    LowerLimitX = PointXReader2.GetValue(Probe) - ScaleCalculator.GetScale(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * DataTables.GetDouble(15)
                End If
                Dim LowerLimitLine As Line = New Line(LowerLimitX, DataTables.GetDouble(39), DataTables.GetDouble(13), LowerLimitX, DataTables.GetDouble(17), DataTables.GetDouble(13))
                CurveParameterFinder.ClosestPoint(LowerHalf, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(LowerLimitLine), LowerHalf, DataTables.GetDouble(16), DataTables.GetDouble(16)), DataTables.GetInt(0))), LastParam)
                LowerSegment = CurveTrimmer.Trim(LowerHalf, MidParam, LastParam)
            Else
                ' As on the upper side, the end is found at LowerLength plus the length of
                ' LowerStart along LowerHalf.
                CurveParameterFinder.ClosestPoint(LowerHalf, CurveParameterPoint.PointAtLength(LowerHalf, LowerLengthAccessor.GetValue(Me) + CurveLengthCalculator.GetLength(LowerStart)), LastParam)
                LowerSegment = CurveTrimmer.Trim(LowerHalf, MidParam, LastParam)
            End If

            'Build the first slot.
            Dim InnerOffset As Curve = CurveOffsetBuilder.Offset(UpperSegment, PlaneFactory2.GetPlane(), SlotWidthAccessor.GetValue(Me), DataTables.GetDouble(16), CType(DataTables.GetInt(4), CurveOffsetCornerStyle))(DataTables.GetInt(0))
            Dim OuterOffset As Curve = CurveOffsetBuilder.Offset(UpperSegment, PlaneFactory2.GetPlane(), DataTables.GetDouble(67), DataTables.GetDouble(16), CType(DataTables.GetInt(4), CurveOffsetCornerStyle))(DataTables.GetInt(0))
            ' Caps link matching ends of the two offsets, so the four curves can join into one
            ' closed outline.
            HelpLine = New Line(PointReader.GetPoint(InnerOffset), PointReader.GetPoint(OuterOffset))
            Dim EndCap As NurbsCurve = CurveConverter2.ToNurbsCurve(HelpLine)
            HelpLine = New Line(AnchorPointReader.GetPoint(InnerOffset), AnchorPointReader.GetPoint(OuterOffset))
            Dim StartCap As NurbsCurve = CurveConverter2.ToNurbsCurve(HelpLine)
            Dim OutlineParts() As Curve = New Curve(DataTables.GetInt(5) - 1) {}
            OutlineParts(DataTables.GetInt(0)) = InnerOffset
            OutlineParts(DataTables.GetInt(2)) = OuterOffset
            OutlineParts(DataTables.GetInt(4)) = EndCap
            OutlineParts(DataTables.GetInt(1)) = StartCap
            ' The joined curve at the table index becomes the outline that the bottom face and the
            ' wall both use.
            Dim SlotOutline As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(OutlineParts, DataTables.GetDouble(16))(DataTables.GetInt(0)))
            Dim CapGeometry() As GeometryBase = New GeometryBase(DataTables.GetInt(2) - 1) {}
            CapGeometry(DataTables.GetInt(0)) = SlotOutline
            Dim SlotBottom As Brep = PlanarBrepFactory.Create(CapGeometry, Nothing, DataTables.GetDouble(16))
            ' The top starts as a copy of the bottom face. It is moved by the same vector used to
            ' extrude the wall, so it closes the wall's far end.
            Dim SlotTop As GeometryBase = ShellHolder013.Duplicate(SlotBottom)
            Dim SlotWall As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(SlotOutline, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(20))))
            SurfaceSetter.Translate(SlotTop, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(20)))
            Dim SlotParts() As Brep = New Brep(DataTables.GetInt(1) - 1) {}
            SlotParts(DataTables.GetInt(0)) = SlotBottom
            SlotParts(DataTables.GetInt(2)) = SlotTop
            SlotParts(DataTables.GetInt(4)) = SlotWall
            ' Bottom, top and wall are joined, and the joined brep at the table index becomes the
            ' slot. It then gets the same move as SemiBox.
            Dim UpperSlot As Brep = BrepJoiner.Join(SlotParts, DataTables.GetDouble(16))(DataTables.GetInt(0))
            BrepMover.Move(UpperSlot, DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(65))

            'Build the second slot.
            InnerOffset = CurveOffsetBuilder.Offset(LowerSegment, PlaneFactory2.GetPlane(), -SlotWidthAccessor.GetValue(Me), DataTables.GetDouble(16), CType(DataTables.GetInt(4), CurveOffsetCornerStyle))(DataTables.GetInt(0))
            OuterOffset = CurveOffsetBuilder.Offset(LowerSegment, PlaneFactory2.GetPlane(), DataTables.GetDouble(53), DataTables.GetDouble(16), CType(DataTables.GetInt(4), CurveOffsetCornerStyle))(DataTables.GetInt(0))
            HelpLine = New Line(PointReader.GetPoint(InnerOffset), PointReader.GetPoint(OuterOffset))
            EndCap = CurveConverter2.ToNurbsCurve(HelpLine)
            HelpLine = New Line(AnchorPointReader.GetPoint(InnerOffset), AnchorPointReader.GetPoint(OuterOffset))
            StartCap = CurveConverter2.ToNurbsCurve(HelpLine)
            Dim LowerOutlineParts() As Curve = New Curve(DataTables.GetInt(5) - 1) {}
            LowerOutlineParts(DataTables.GetInt(0)) = InnerOffset
            LowerOutlineParts(DataTables.GetInt(2)) = OuterOffset
            LowerOutlineParts(DataTables.GetInt(4)) = EndCap
            LowerOutlineParts(DataTables.GetInt(1)) = StartCap
            SlotOutline = CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(LowerOutlineParts, DataTables.GetDouble(16))(DataTables.GetInt(0)))
            Dim LowerCapGeometry() As GeometryBase = New GeometryBase(DataTables.GetInt(2) - 1) {}
            LowerCapGeometry(DataTables.GetInt(0)) = SlotOutline
            SlotBottom = PlanarBrepFactory.Create(LowerCapGeometry, Nothing, DataTables.GetDouble(16))
            SlotTop = ShellHolder013.Duplicate(SlotBottom)
            SlotWall = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(SlotOutline, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(20))))
            SurfaceSetter.Translate(SlotTop, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(20)))
            Dim LowerSlotParts() As Brep = New Brep(DataTables.GetInt(1) - 1) {}
            LowerSlotParts(DataTables.GetInt(0)) = SlotBottom
            LowerSlotParts(DataTables.GetInt(2)) = SlotTop
            LowerSlotParts(DataTables.GetInt(4)) = SlotWall
            Dim LowerSlot As Brep = BrepJoiner.Join(LowerSlotParts, DataTables.GetDouble(16))(DataTables.GetInt(0))
            BrepMover.Move(LowerSlot, DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(65))

            'Cut both slots out of the body.
            Dim PartlyCut As Brep = BrepCombiner.Combine(SandalBody, UpperSlot, DataTables.GetDouble(16))(DataTables.GetInt(0))
            ProductionBodySetter.SetValue(Me, BrepCombiner.Combine(PartlyCut, LowerSlot, DataTables.GetDouble(16))(DataTables.GetInt(0)))
        Else
            ' Without slots, the stored production body comes from ShellHolder013.Duplicate of the
            ' joined body.
            ProductionBodySetter.SetValue(Me, ShellHolder013.Duplicate(SandalBody))
        End If
        ' The returned flag is the same table-derived Boolean on both paths of the design-code
        ' branch.
        Return DataTables.GetInt(2) <> 0
    End Function

    ''' <summary>
    ''' doc is passed to each step. applyAll, mapped to 1 or 0 and compared with a table value,
    ''' chooses between key-filtered steps and all steps.
    ''' </summary>
    Friend Function ApplyOptions(ByVal doc As RhinoDoc, ByVal applyAll As Boolean) As Boolean
        ' In the filtered branch no step is gated by the insert flag or ConditionCheck, unlike the
        ' run-all branch.
        If If(applyAll, 1, 0) = DataTables.GetInt(0) Then
            'Run only the steps that match the current selection.
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(96330)) Then
                ' The object kind is resolved again for each test and matched against a different
                ' table key. Several keys can match, and matching steps run in numeric order.
                OptionStep01.Run(Me, doc)
            End If
            ' Each later step uses the same single-line test against its own key, so adding a step
            ' means adding a key and a test here.
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(96071)) Then OptionStep02.Run(Me, doc)
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(96082)) Then OptionStep03.Run(Me, doc)
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(95993)) Then OptionStep04.Run(Me, doc)
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(95986)) Then OptionStep05.Run(Me, doc)
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(95991)) Then OptionStep06.Run(Me, doc)
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(95961)) Then OptionStep07.Run(Me, doc)
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(95956)) Then OptionStep08.Run(Me, doc)
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(95779)) Then OptionStep09.Run(Me, doc)
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(95783)) Then OptionStep10.Run(Me, doc)
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(95793)) Then OptionStep11.Run(Me, doc)
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetValue(SingletonHolder455.GetInstance())), StringTable.Get(95750)) Then OptionStep12.Run(Me, doc)
        Else
            'Run all of the steps.
            OptionStep01.Run(Me, doc)
            ' In the run-all branch the steps run in fixed numeric order, and each receives this
            ' Insert and doc.
            OptionStep02.Run(Me, doc)
            OptionStep03.Run(Me, doc)
            OptionStep04.Run(Me, doc)
            OptionStep05.Run(Me, doc)
            OptionStep06.Run(Me, doc)
            OptionStep07.Run(Me, doc)
            ' Step 8 runs only when the singleton's insert flag, mapped to 1 or 0, equals the
            ' table value.
            Dim RunStep08 As Boolean = (If(InsertFlagReader.GetFlag(SingletonHolder457.GetValue(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0))
            If RunStep08 Then OptionStep08.Run(Me, doc)
            OptionStep09.Run(Me, doc)
            OptionStep10.Run(Me, doc)
            ' Steps 11 and 12 run together and only when ConditionCheck passes for the singleton's
            ' value.
            If ConditionCheck.Evaluate(SingletonHolder456.GetValue(SingletonHolder455.GetInstance())) Then
                OptionStep11.Run(Me, doc)
                OptionStep12.Run(Me, doc)
            End If
        End If
        ' The returned Boolean comes from the table and does not reflect which steps ran.
        Return DataTables.GetInt(2) <> 0
    End Function

End Class
