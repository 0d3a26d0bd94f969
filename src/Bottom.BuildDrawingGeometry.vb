Imports Rhino
Imports Rhino.Geometry

Partial Public Class Bottom
    ''' <summary>
    ''' Applies up to four slot operations to this part when the held part's kind is one of four
    ''' slot kinds. Two other kinds return the same result without changing anything. Any other
    ''' kind returns False.
    ''' </summary>
    Friend Function TryApplyMorphSlots(doc As RhinoDoc, applyAll As Boolean) As Boolean
        ' result gets no initial value and is written only in the two accepted kind branches
        ' below. Every path therefore reaches the single Return at the end, with no early exit.
        Dim result As Boolean
        ' The shape kind is read from the part held in the shared holder, not from Me. The
        ' slot operations below still run on Me, so the kind test and the edited part can be
        ' different objects.
        Dim target As Bottom = SingletonHolder535.tfs(SingletonHolder455.GetPlugIn())
        ' Or does not short-circuit, so all four comparisons run and CurveKind.tja is called
        ' once for each. The kind is compared to table values with exact equality, so it must
        ' match a stored table value exactly.
        Dim isSlotKind As Boolean = CurveKind.tja(target) = DataTables.GetDouble(13) Or CurveKind.tja(target) = DataTables.GetDouble(21) Or CurveKind.tja(target) = DataTables.GetDouble(1) Or CurveKind.tja(target) = DataTables.GetDouble(58)
        ' When this test fails, the ElseIf below calls CurveKind.tja twice more. A kind outside
        ' all six table values therefore costs six calls before the method falls through.
        If isSlotKind Then
            ' applyAll is turned into 1 or 0 and compared with a table integer. On a match,
            ' each operation runs only if its key string matches the part's kind name.
            ' Otherwise all four run in a fixed order.
            If If(applyAll, 1, 0) = DataTables.GetInt(0) Then
                ' The four tests are independent and each one reads the kind name again. More
                ' than one operation may run if several keys match.
                If KeyMatcher.wzm(ObjectKindResolver.wwy(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), StringTable.sus(80543)) Then SingletonHolder002.bafr(Me, doc)
                ' String keys 80543, 80622, 80634 and 80631 each gate one operation. The gated
                ' operations appear in the order bafr, baft, bafv, bafx, the same order the
                ' unconditional branch uses. A part sent through either branch gets its operations
                ' in the same sequence.
                If KeyMatcher.wzm(ObjectKindResolver.wwy(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), StringTable.sus(80622)) Then SingletonHolder003.baft(Me, doc)
                If KeyMatcher.wzm(ObjectKindResolver.wwy(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), StringTable.sus(80634)) Then SingletonHolder004.bafv(Me, doc)
                If KeyMatcher.wzm(ObjectKindResolver.wwy(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), StringTable.sus(80631)) Then SingletonHolder005.bafx(Me, doc)
            Else
                ' Each of the four calls receives the same Me and doc. None of them is guarded
                ' here, so every one runs for any slot kind whenever the applyAll comparison
                ' fails.
                SingletonHolder002.bafr(Me, doc)
                SingletonHolder003.baft(Me, doc)
                SingletonHolder004.bafv(Me, doc)
                SingletonHolder005.bafx(Me, doc)
            End If
            ' Both accepted branches return the same table-driven flag. A kind that reaches
            ' neither branch keeps the Boolean default of False.
            result = DataTables.GetInt(2) <> 0
        ElseIf CurveKind.tja(target) = DataTables.GetDouble(24) Or CurveKind.tja(target) = DataTables.GetDouble(9) Then
            ' These two kinds return the same flag as the slot kinds but change nothing. A caller
            ' cannot tell them apart from a slot kind by the return value alone.
            result = DataTables.GetInt(2) <> 0
        End If
        Return result
    End Function

    ''' <summary>
    ''' Builds this part's dimension arrows, guide lines and angle annotations, each with a
    ''' rounded label. Some are built for every part and some only for certain object kinds.
    ''' </summary>
    Friend Function BuildDrawingGeometry(doc As RhinoDoc) As Boolean
        ' result is never assigned in this method. It therefore returns the Boolean default of
        ' False whenever it runs to the end, whatever was built.
        Dim result As Boolean
        ' lastPart comes from the same shared source used by TryApplyMorphSlots. Every arrow
        ' offset below is scaled by SingletonHolder468.GetLength(lastPart).
        Dim lastPart As Last = SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())
        ' All measurements are laid out on the world XY plane. basePlane supplies normal here and
        ' is passed again to every angle annotation at the end.
        Dim basePlane As Plane = PlaneFactory2.WorldXY()
        Dim normal As Vector3d = FrameVectorCalc.ufd(basePlane)
        Dim xAxis As Vector3d = PlaneAxisGetter.Normal(basePlane)
        Dim yAxis As Vector3d = NormalCalc.GetYAxis(basePlane)
        ' VectorMath.wkk rotates arrowDir in place, so the rotation has to come before any arrow
        ' reads it. All arrows in the kind branches below read it after this point.
        Dim arrowDir As Vector3d = DefaultPlaneFactory.upf()
        ' arrowDir and upDir get the same transform with the same negated angle about normal,
        ' so the two directions stay consistent with each other.
        VectorMath.wkk(arrowDir, -AngleConverter.wms(lastPart), normal)
        ' upDir starts from a different base vector than arrowDir. It is passed to the arrows of
        ' SingletonHolder013, SingletonHolder017 and SingletonHolder021, while most other
        ' fixed-direction arrows take arrowDir.
        Dim upDir As Vector3d = UnitVectorProvider.tki()
        VectorMath.wkk(upDir, -AngleConverter.wms(lastPart), normal)
        ' Both tilt vectors are filled only after the kind-specific arrows and the
        ' SingletonHolder021 span, just before the four midpoint arrows that use them.
        Dim tiltDir, tiltDir2 As Vector3d
        ' These are scratch values. anchorPoint, xPoint and yPoint are overwritten for each angle
        ' annotation, so each annotation must be created before the next group of assignments
        ' replaces them.
        Dim midPoint, anchorPoint, xPoint, yPoint, startPoint, endPoint, curveMid, basePoint As Point3d

        ' The kind here comes from ObjectTypeReaderAlt, while the offset block further down reads
        ' BottomKinds.GetKind. Both are compared with table values, but they are separate readers
        ' and can disagree.
        If ObjectTypeReaderAlt.GetKind(Me) = DataTables.GetDouble(13) Then
            ' X and Y are taken from the last part's point. Z is replaced by a table value so
            ' the arrow start lies at that fixed height.
            startPoint = New Point3d(PointXReader2.GetX(PointReader.GetStartPoint(CurveOwnerLookup.tjg(lastPart))), PointYReader2.GetY(PointReader.GetStartPoint(CurveOwnerLookup.tjg(lastPart))), DataTables.GetDouble(13))
            ' endPoint is the start of plm.azsp, which is also where the SingletonHolder009 arrow
            ' below begins. The two arrows of this branch therefore chain through that point.
            endPoint = PointReader.GetStartPoint(plm.azsp(Me))
            ' The offset argument is the scale from lastPart times a table factor. Its sign
            ' picks the side of the measured span, so paired arrows elsewhere use opposite
            ' signs.
            SingletonHolder006.SetDimension(Me, ArrowGeometryFactory.CreateDimension(startPoint, endPoint, normal, SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83), arrowDir))
            ' Every label is rounded by SingletonHolder464.Round to the same table precision
            ' before formatting. A change there changes all labels together.
            DrawingAttributeSetter.SetText(SingletonHolder007.bagb(Me), NumberFormatter.ToText(SingletonHolder464.Round(pje.aznz(Me), DataTables.GetInt(2))))
            ' The offset adds pak.aywl(Me), divided by a table value, to the scaled length.
            ' pak.aywl is the same value shown on the SingletonHolder022 label below, so this
            ' arrow's distance from its span changes with that value.
            SingletonHolder009.SetDimension(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(plm.azsp(Me)), PointReader.GetStartPoint(SingletonHolder008.bagd(Me)), normal, pak.aywl(Me) / DataTables.GetDouble(1) + SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(33), arrowDir))
            ' Labels come from stored values such as paj.aywj, not from the distance between the
            ' arrow's points. Moving the points does not change the text.
            DrawingAttributeSetter.SetText(SingletonHolder010.bagh(Me), NumberFormatter.ToText(SingletonHolder464.Round(paj.aywj(Me), DataTables.GetInt(2))))
        ElseIf ObjectTypeReaderAlt.GetKind(Me) = DataTables.GetDouble(21) Then
            ' curveMid is the point CurveParameterPoint.ubd returns for the length of plq.azsx
            ' divided by a table value. Later arrows in this branch recompute the same expression
            ' inline instead of reusing curveMid, so any change to it must be made at every copy.
            curveMid = CurveParameterPoint.ubd(plq.azsx(Me), CurveLengthCalculator.GetLength(plq.azsx(Me)) / DataTables.GetDouble(1))
            ' basePoint is built exactly like startPoint in the other branch: X and Y from the
            ' last part's start point and Z from the same table value.
            basePoint = New Point3d(PointXReader2.GetX(PointReader.GetStartPoint(CurveOwnerLookup.tjg(lastPart))), PointYReader2.GetY(PointReader.GetStartPoint(CurveOwnerLookup.tjg(lastPart))), DataTables.GetDouble(13))
            ' This branch scales the offset by table factor 15, where the matching arrow in the
            ' other branch uses 83. Tuning one kind does not affect the other.
            SingletonHolder006.SetDimension(Me, ArrowGeometryFactory.CreateDimension(curveMid, basePoint, normal, SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(15), arrowDir))
            DrawingAttributeSetter.SetText(SingletonHolder007.bagb(Me), NumberFormatter.ToText(SingletonHolder464.Round(pje.aznz(Me), DataTables.GetInt(2))))
            ' The whole offset is negated, and the length factor is 83 instead of 33. This arrow
            ' therefore sits on the opposite side from the SingletonHolder009 arrow of the other
            ' branch, even though both use pak.aywl in the offset.
            SingletonHolder009.SetDimension(Me, ArrowGeometryFactory.CreateDimension(CurveParameterPoint.ubd(plq.azsx(Me), CurveLengthCalculator.GetLength(plq.azsx(Me)) / DataTables.GetDouble(1)), PointReader.GetStartPoint(SingletonHolder008.bagd(Me)), normal, -(pak.aywl(Me) / DataTables.GetDouble(1) + SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83)), arrowDir))
            DrawingAttributeSetter.SetText(SingletonHolder010.bagh(Me), NumberFormatter.ToText(SingletonHolder464.Round(paj.aywj(Me), DataTables.GetInt(2))))
            ' SingletonHolder011 and SingletonHolder013 measure the same two points in opposite
            ' order. They use different offset factors and directions, arrowDir against upDir, and
            ' carry separate labels from pbf.ayyb and pbg.ayyd.
            SingletonHolder011.SetDimension(Me, ArrowGeometryFactory.CreateDimension(AnchorPointReader.GetEndPoint(plm.azsp(Me)), CurveParameterPoint.ubd(plq.azsx(Me), CurveLengthCalculator.GetLength(plq.azsx(Me)) / DataTables.GetDouble(1)), normal, -SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(10), arrowDir))
            DrawingAttributeSetter.SetText(SingletonHolder012.bagl(Me), NumberFormatter.ToText(SingletonHolder464.Round(pbf.ayyb(Me), DataTables.GetInt(2))))
            SingletonHolder013.SetDimension(Me, ArrowGeometryFactory.CreateDimension(CurveParameterPoint.ubd(plq.azsx(Me), CurveLengthCalculator.GetLength(plq.azsx(Me)) / DataTables.GetDouble(1)), AnchorPointReader.GetEndPoint(plm.azsp(Me)), normal, -SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(33), upDir))
            DrawingAttributeSetter.SetText(SingletonHolder014.bagp(Me), NumberFormatter.ToText(SingletonHolder464.Round(pbg.ayyd(Me), DataTables.GetInt(2))))
            ' The pln pair mirrors the plm pair above. Here the first offset is positive where the
            ' plm one is negative, so the pln arrow lands on the other side of curveMid.
            SingletonHolder015.SetDimension(Me, ArrowGeometryFactory.CreateDimension(AnchorPointReader.GetEndPoint(pln.azsr(Me)), CurveParameterPoint.ubd(plq.azsx(Me), CurveLengthCalculator.GetLength(plq.azsx(Me)) / DataTables.GetDouble(1)), normal, SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(10), arrowDir))
            DrawingAttributeSetter.SetText(SingletonHolder016.bagt(Me), NumberFormatter.ToText(SingletonHolder464.Round(pbi.ayyh(Me), DataTables.GetInt(2))))
            ' This is the cross-span partner of the arrow above. Like SingletonHolder013, it uses
            ' upDir and a negated factor-33 offset.
            SingletonHolder017.SetDimension(Me, ArrowGeometryFactory.CreateDimension(CurveParameterPoint.ubd(plq.azsx(Me), CurveLengthCalculator.GetLength(plq.azsx(Me)) / DataTables.GetDouble(1)), AnchorPointReader.GetEndPoint(pln.azsr(Me)), normal, -SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(33), upDir))
            DrawingAttributeSetter.SetText(SingletonHolder018.bagx(Me), NumberFormatter.ToText(SingletonHolder464.Round(pbj.ayyj(Me), DataTables.GetInt(2))))
        End If

        ' offsetStart and offsetEnd are assigned only inside the following block and are read
        ' nowhere else.
        Dim offsetStart, offsetEnd As Point3d
        ' And binds tighter than Or. The flag check therefore applies only to the second kind,
        ' and the first kind enters whatever the flag is.
        If BottomKinds.GetKind(Me) = DataTables.GetDouble(1) Or BottomKinds.GetKind(Me) = DataTables.GetDouble(58) And ObjectFlagChecker.azwv(Me) Then
            ' offsetEnd is offsetStart moved along X by pkg.azqd, and the label prints that same
            ' pkg.azqd. The arrow's extent and its text therefore agree by construction.
            offsetStart = pod.azxx(Me)
            offsetEnd = New Point3d(PointXReader2.GetX(pod.azxx(Me)) + pkg.azqd(Me), PointYReader2.GetY(pod.azxx(Me)), CoordinateZ.GetZ(pod.azxx(Me)))
            ' This arrow takes the unrotated upf() vector instead of arrowDir, so it is the one
            ' fixed-direction arrow not turned by the last part's angle.
            SingletonHolder019.SetDimension(Me, ArrowGeometryFactory.CreateDimension(offsetStart, offsetEnd, normal, SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83), DefaultPlaneFactory.upf()))
            DrawingAttributeSetter.SetText(SingletonHolder020.bahb(Me), NumberFormatter.ToText(SingletonHolder464.Round(pkg.azqd(Me), DataTables.GetInt(2))))
        End If

        ' This span is built for every kind. It runs from the start to the end of
        ' SingletonHolder008.bagd with upDir, and its label shows pak.aywl, which the kind
        ' branches also use in their offsets.
        SingletonHolder021.SetDimension(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(SingletonHolder008.bagd(Me)), AnchorPointReader.GetEndPoint(SingletonHolder008.bagd(Me)), normal, SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(33), upDir))
        DrawingAttributeSetter.SetText(SingletonHolder022.bahf(Me), NumberFormatter.ToText(SingletonHolder464.Round(pak.aywl(Me), DataTables.GetInt(2))))
        ' tiltDir gets the same negated angle as arrowDir, but it is rotated about
        ' NullVectorSource.tjs() rather than about normal.
        tiltDir = DefaultPlaneFactory.upf()
        VectorMath.wkk(tiltDir, -AngleConverter.wms(lastPart), NullVectorSource.tjs())
        ' Vector3d is a structure, so this makes an independent copy. The extra rotation below
        ' leaves tiltDir unchanged.
        tiltDir2 = New Vector3d(tiltDir)
        ' tiltDir2 gets a further rotation by a table angle on top of tiltDir's. The return arrow
        ' of each pair therefore points differently from the outgoing one.
        VectorMath.wkk(tiltDir2, DataTables.GetDouble(48), NullVectorSource.tjs())
        ' One midpoint between the two ends of pls.aztb is shared by the four arrows below.
        ' Each pair runs from the midpoint to an anchor and back with opposite directions.
        midPoint = yg.utd(PointReader.GetStartPoint(pls.aztb(Me)), AnchorPointReader.GetEndPoint(pls.aztb(Me)))
        ' The pmc pair uses factors -49 then -13, and the pmf pair below uses +49 then -13. Only
        ' the outgoing arrow changes side between the two anchors, while both return arrows share
        ' the same offset.
        SingletonHolder023.SetDimension(Me, ArrowGeometryFactory.CreateDimension(midPoint, AnchorPointReader.GetEndPoint(pmc.aztv(Me)), normal, -SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(49), tiltDir))
        DrawingAttributeSetter.SetText(SingletonHolder024.bahj(Me), NumberFormatter.ToText(SingletonHolder464.Round(pkj.azqj(Me), DataTables.GetInt(2))))
        ' The label comes from pkk.azql, separate from pkj.azqj above, so the outgoing and return
        ' arrows of one pair can show different numbers.
        SingletonHolder025.SetDimension(Me, ArrowGeometryFactory.CreateDimension(AnchorPointReader.GetEndPoint(pmc.aztv(Me)), midPoint, normal, -SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(13), tiltDir2))
        DrawingAttributeSetter.SetText(SingletonHolder026.bahn(Me), NumberFormatter.ToText(SingletonHolder464.Round(pkk.azql(Me), DataTables.GetInt(2))))
        ' This is the pmf counterpart of the pmc arrow above. It has the same midpoint and
        ' tiltDir, but its offset is positive.
        SingletonHolder027.SetDimension(Me, ArrowGeometryFactory.CreateDimension(midPoint, AnchorPointReader.GetEndPoint(pmf.azub(Me)), normal, SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(49), tiltDir))
        DrawingAttributeSetter.SetText(SingletonHolder028.bahr(Me), NumberFormatter.ToText(SingletonHolder464.Round(pkl.azqn(Me), DataTables.GetInt(2))))
        SingletonHolder029.SetDimension(Me, ArrowGeometryFactory.CreateDimension(AnchorPointReader.GetEndPoint(pmf.azub(Me)), midPoint, normal, -SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(13), tiltDir2))
        DrawingAttributeSetter.SetText(SingletonHolder030.bahv(Me), NumberFormatter.ToText(SingletonHolder464.Round(pkm.azqp(Me), DataTables.GetInt(2))))

        ' This is the same kind test as the first arrow branch. The control-point groups below
        ' index points through table integers 0, 1, 2 and 4, and the pln, pmh and pmi groups
        ' repeat the same indices.
        If ObjectTypeReaderAlt.GetKind(Me) = DataTables.GetDouble(13) Then
            ' Each control-point group draws two arrows, one between points 2 and 0 and one
            ' between points 4 and 1. Each arrow's direction comes from the same two points.
            ' Guide lines then join 0-2, 2-4 and 4-1.
            SingletonHolder031.SetDimension(Me, ArrowGeometryFactory.CreateDimension(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(0))),
                normal,
                -SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83),
                CurveFactory2.Subtract(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(2))),
                                  ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(0))))))
            ' The rounded number has the text at StringTable.sus(80415) appended. All
            ' control-point labels in this method use that same text.
            DrawingAttributeSetter.SetText(SingletonHolder032.bahz(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(pcf.azab(Me), DataTables.GetInt(2))), StringTable.sus(80415)))
            ' Because the direction vector is derived from the two spanned points, these
            ' control-point arrows ignore the last part's angle that was applied to arrowDir.
            SingletonHolder033.SetDimension(Me, ArrowGeometryFactory.CreateDimension(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(1))),
                normal,
                SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83),
                CurveFactory2.Subtract(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(4))),
                                  ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SingletonHolder034.baid(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(pcg.azad(Me), DataTables.GetInt(2))), StringTable.sus(80415)))
            ' Guide lines are built as Line values and converted to NURBS curves before they are
            ' stored. The three segments chain through the same indices the arrows use, so they
            ' outline the measured points in order.
            SingletonHolder035.baif(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(0))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(2))))))
            SingletonHolder036.baih(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(4))))))
            SingletonHolder037.baij(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(plm.azsp(Me)), DataTables.GetInt(1))))))
            ' The pln group repeats the plm pattern with the offset signs swapped: positive
            ' then negative instead of negative then positive.
            SingletonHolder038.SetDimension(Me, ArrowGeometryFactory.CreateDimension(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(0))),
                normal,
                SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83),
                CurveFactory2.Subtract(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(2))),
                                  ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(0))))))
            ' The pln labels come from pch.azaf and pci.azah, separate from the plm values, even
            ' though the geometry pattern is the same.
            DrawingAttributeSetter.SetText(SingletonHolder039.bain(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(pch.azaf(Me), DataTables.GetInt(2))), StringTable.sus(80415)))
            SingletonHolder040.SetDimension(Me, ArrowGeometryFactory.CreateDimension(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(1))),
                normal,
                -SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83),
                CurveFactory2.Subtract(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(4))),
                                  ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SingletonHolder041.bair(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(pci.azah(Me), DataTables.GetInt(2))), StringTable.sus(80415)))
            ' The pln guide lines are stored through SingletonHolder042 to SingletonHolder044 and
            ' follow the same 0-2, 2-4, 4-1 chain as the plm lines.
            SingletonHolder042.bait(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(0))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(2))))))
            SingletonHolder043.baiv(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(4))))))
            SingletonHolder044.baix(Me, CurveConverter2.ToNurbsCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pln.azsr(Me)), DataTables.GetInt(1))))))
        End If

        ' These groups are built for every kind. The pmh group uses negative then positive
        ' offsets and the pmi group below mirrors it.
        SingletonHolder045.SetDimension(Me, ArrowGeometryFactory.CreateDimension(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(0))),
            normal,
            -SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83),
            CurveFactory2.Subtract(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(2))),
                              ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(0))))))
        ' The pmh labels read pcn.azar and pco.azat. Like the other control-point labels, they are
        ' rounded before the suffix text is appended.
        DrawingAttributeSetter.SetText(SingletonHolder046.bajb(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(pcn.azar(Me), DataTables.GetInt(2))), StringTable.sus(80415)))
        SingletonHolder047.SetDimension(Me, ArrowGeometryFactory.CreateDimension(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(1))),
            normal,
            SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83),
            CurveFactory2.Subtract(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(4))),
                              ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(1))))))
        DrawingAttributeSetter.SetText(SingletonHolder048.bajf(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(pco.azat(Me), DataTables.GetInt(2))), StringTable.sus(80415)))
        ' The pmh and pmi guide lines below are built for every kind, unlike the plm and pln
        ' lines, which exist only for the first kind.
        SingletonHolder049.bajh(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(2))))))
        SingletonHolder050.bajj(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(4))))))
        SingletonHolder051.bajl(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmh.azuf(Me)), DataTables.GetInt(1))))))
        ' The first pmi arrow takes a positive offset where the first pmh arrow took a negative
        ' one, so matching arrows of the two groups sit on opposite sides.
        SingletonHolder052.SetDimension(Me, ArrowGeometryFactory.CreateDimension(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(0))),
            normal,
            SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83),
            CurveFactory2.Subtract(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(2))),
                              ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(0))))))
        DrawingAttributeSetter.SetText(SingletonHolder053.bajp(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(pcp.azav(Me), DataTables.GetInt(2))), StringTable.sus(80415)))
        SingletonHolder054.SetDimension(Me, ArrowGeometryFactory.CreateDimension(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(1))),
            normal,
            -SingletonHolder468.GetLength(lastPart) * DataTables.GetDouble(83),
            CurveFactory2.Subtract(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(4))),
                              ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(1))))))
        DrawingAttributeSetter.SetText(SingletonHolder055.bajt(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(pcq.azax(Me), DataTables.GetInt(2))), StringTable.sus(80415)))
        ' These lines chain the pmi points in the same index order as every other group, which
        ' keeps the outline shape consistent across all four groups.
        SingletonHolder056.bajv(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(2))))))
        SingletonHolder057.bajx(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(4))))))
        SingletonHolder058.bajz(Me, CurveConverter2.ToNurbsCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(pmi.azuh(Me)), DataTables.GetInt(1))))))

        ' Angle annotations for the plm and pln anchors are made only for this kind. They use
        ' the same table integer and basePlane as the annotations that follow.
        If ObjectTypeReaderAlt.GetKind(Me) = DataTables.GetDouble(21) Then
            ' The annotation vertex is the end of plm.azsp. The two arm points are that end moved
            ' by basePlane's Y axis and by PlaneAxisGetter.Normal(basePlane).
            anchorPoint = AnchorPointReader.GetEndPoint(plm.azsp(Me))
            xPoint = MidpointCalculator.Add(AnchorPointReader.GetEndPoint(plm.azsp(Me)), NormalCalc.GetYAxis(basePlane))
            yPoint = MidpointCalculator.Add(AnchorPointReader.GetEndPoint(plm.azsp(Me)), PlaneAxisGetter.Normal(basePlane))
            ' Each AnnotationFactory.Create call receives the annotation context derived from doc,
            ' table integer 5 and basePlane. Changing that integer changes the argument for every
            ' annotation at once.
            SingletonHolder059.SetDimension(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.agxq(AnnotationDocumentFactory.agxo(doc)), DataTables.GetInt(5), basePlane, anchorPoint, xPoint, yPoint))
            DrawingAttributeSetter.SetText(SingletonHolder060.bakd(Me), NumberFormatter.ToText(SingletonHolder464.Round(pbh.ayyf(Me), DataTables.GetInt(2))))
            ' anchorPoint, xPoint and yPoint are reassigned here only after the plm annotation
            ' above has been created from them.
            anchorPoint = AnchorPointReader.GetEndPoint(pln.azsr(Me))
            xPoint = MidpointCalculator.Add(AnchorPointReader.GetEndPoint(pln.azsr(Me)), NormalCalc.GetYAxis(basePlane))
            yPoint = MidpointCalculator.Add(AnchorPointReader.GetEndPoint(pln.azsr(Me)), PlaneAxisGetter.Normal(basePlane))
            SingletonHolder061.SetDimension(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.agxq(AnnotationDocumentFactory.agxo(doc)), DataTables.GetInt(5), basePlane, anchorPoint, xPoint, yPoint))
            DrawingAttributeSetter.SetText(SingletonHolder062.bakh(Me), NumberFormatter.ToText(SingletonHolder464.Round(pbk.ayyl(Me), DataTables.GetInt(2))))
        End If

        ' When pjz.azpp equals one table value, pid.azlx is called with another. The label test
        ' below reads pjz.azpp again, so it sees whatever that call left in place.
        If pjz.azpp(Me) = DataTables.GetDouble(13) Then pid.azlx(Me, DataTables.GetDouble(16))
        ' This annotation is built for every kind. Its vertex is ply.aztn, with arm points offset
        ' by basePlane's axes in the same way as the plm and pln annotations.
        anchorPoint = ply.aztn(Me)
        xPoint = MidpointCalculator.Add(ply.aztn(Me), NormalCalc.GetYAxis(basePlane))
        yPoint = MidpointCalculator.Add(ply.aztn(Me), PlaneAxisGetter.Normal(basePlane))
        SingletonHolder063.SetDimension(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.agxq(AnnotationDocumentFactory.agxo(doc)), DataTables.GetInt(5), basePlane, anchorPoint, xPoint, yPoint))
        ' When the value equals table entry 16, the label is a fixed integer from IntFormatter and
        ' no scaled number is shown.
        If pjz.azpp(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonHolder064.bakl(Me), IntFormatter.uvl(DataTables.GetInt(0)))
        Else
            ' Otherwise the value is scaled by the ratio of two table values and then rounded
            ' like the other labels.
            DrawingAttributeSetter.SetText(SingletonHolder064.bakl(Me), NumberFormatter.ToText(SingletonHolder464.Round(pjz.azpp(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))))
        End If

        ' This repeats the pjz pattern for pjy: a value equal to table entry 13 triggers pic.azlv
        ' with entry 16 before the label is chosen.
        If pjy.azpn(Me) = DataTables.GetDouble(13) Then pic.azlv(Me, DataTables.GetDouble(16))
        ' This annotation is anchored on a point of the last part, not of this part.
        anchorPoint = PointReader.GetStartPoint(fui.agkw(lastPart))
        ' The arm points start from the same last-part point as the vertex. The annotation follows
        ' the last part even when this part's own geometry moves.
        xPoint = MidpointCalculator.Add(PointReader.GetStartPoint(fui.agkw(lastPart)), NormalCalc.GetYAxis(basePlane))
        yPoint = MidpointCalculator.Add(PointReader.GetStartPoint(fui.agkw(lastPart)), PlaneAxisGetter.Normal(basePlane))
        SingletonHolder065.SetDimension(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.agxq(AnnotationDocumentFactory.agxo(doc)), DataTables.GetInt(5), basePlane, anchorPoint, xPoint, yPoint))
        ' As with the pjz label, a match on table entry 16 gives the fixed integer text, and any
        ' other value is scaled and rounded.
        If pjy.azpn(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonHolder066.bakp(Me), IntFormatter.uvl(DataTables.GetInt(0)))
        Else
            DrawingAttributeSetter.SetText(SingletonHolder066.bakp(Me), NumberFormatter.ToText(SingletonHolder464.Round(pjy.azpn(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))))
        End If

        ' This is the third use of the pattern, for pjx with pib.azlt as the setter. The
        ' annotation vertex is plx.aztl on this part.
        If pjx.azpl(Me) = DataTables.GetDouble(13) Then pib.azlt(Me, DataTables.GetDouble(16))
        anchorPoint = plx.aztl(Me)
        xPoint = MidpointCalculator.Add(plx.aztl(Me), NormalCalc.GetYAxis(basePlane))
        yPoint = MidpointCalculator.Add(plx.aztl(Me), PlaneAxisGetter.Normal(basePlane))
        ' Like every other annotation here, this one uses table integer 5 and basePlane, so all
        ' three final annotations share one plane frame.
        SingletonHolder067.SetDimension(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.agxq(AnnotationDocumentFactory.agxo(doc)), DataTables.GetInt(5), basePlane, anchorPoint, xPoint, yPoint))
        If pjx.azpl(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonHolder068.bakt(Me), IntFormatter.uvl(DataTables.GetInt(0)))
        Else
            ' The scale is the ratio of table entries 32 and 31, the same ratio used by the two
            ' labels above, so all three angle labels convert alike.
            DrawingAttributeSetter.SetText(SingletonHolder068.bakt(Me), NumberFormatter.ToText(SingletonHolder464.Round(pjx.azpl(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))))
        End If
        ' No branch exits early, so the three final angle annotations are built for every kind
        ' before this return.
        Return result
    End Function

End Class
