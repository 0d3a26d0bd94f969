Imports Rhino
Imports Rhino.Geometry

Partial Public Class Bottom

#Region "Dimension"
    ''' <summary>
    ''' Builds the measurement set for this bottom: text annotations, length arrows, outline lines
    ''' and angle marks. Each object goes into its own SingletonHolder slot on Me, and each label's
    ''' text is set right after its object. Which objects are built depends on
    ''' BottomKinds.GetKind(Me) compared against DataTables entries. Several entries serve more than
    ''' one role here. DataTables.GetDouble(13) is a kind code, the Y coordinate of the annotations,
    ''' an unscaled arrow offset and the angle value that gets replaced. DataTables.GetInt(2) is
    ''' both the rounding digit count of every label and a control point index. Editing a table
    ''' entry therefore moves more than one thing.
    ''' </summary>
    Friend Function CreateBottomDimensions(ByVal doc As Rhino.RhinoDoc) As Boolean

        ' rtn is assigned only once, to True, just before the return, so a caller never gets False
        ' from this method. Nothing here catches exceptions, so any exception raised by a lookup,
        ' reader or factory call goes straight out to the caller.
        Dim rtn As Boolean

        ' Every position and scale below is read from lastObj, so the lookup must find the object
        ' before any geometry is built. Nothing in this method checks for a missing result.
        Dim lastObj As Last = SingletonHolder456.Find(SingletonHolder455.GetValue())

        ' basePlane is the plane of every annotation built by AnnotationFactory. baseVec is the
        ' reference vector handed to every arrow and angle dimension, in all branches.
        Dim basePlane As Plane = ViewNameReader.GetPlane(Me)
        ' baseVec is computed once, before any kind test, and is never reassigned. Every arrow and
        ' angle mark built in one call therefore gets the same reference vector, and a change to
        ' how it is derived moves all of them together.
        Dim baseVec As Vector3d = FrameVectorCalc.Compute(basePlane)
        ' In this method baseVec2 and baseVec3 are used only by the two arrows on BottomCurve11,
        ' in the last kind branch. They are computed for every kind all the same.
        Dim baseVec2 As Vector3d = PlaneAxisGetter.GetAxis(basePlane)
        ' baseVec2 and baseVec3 come from the same basePlane as baseVec. If ViewNameReader returns
        ' a different plane, all three vectors change together, including the two that only the
        ' BottomCurve11 arrows use.
        Dim baseVec3 As Vector3d = NormalCalc.Compute(basePlane)

        ' p0, p1 and p2 are scratch points reused by every annotation block. Each block assigns
        ' all three before using them, so no value carries from one annotation to the next.
        Dim p0 As Point3d
        ' p1 is the anchor of each annotation and is always assigned first, because p0 and p2 are
        ' both derived from it. Assigning p0 before p1 would make p0 copy the previous
        ' annotation's anchor.
        Dim p1 As Point3d
        ' p2 is the third point handed to AnnotationFactory, after p0 and p1. Each annotation
        ' recomputes it from p1 and the p1–p0 segment, so a stale p2 is never passed on.
        Dim p2 As Point3d

        ' First annotation anchor. X comes from the start point of the curve CurveSourceFinder
        ' returns. Y is fixed at DataTables.GetDouble(13). Z is the Z of the CurveOwnerLookup
        ' point raised by the scale times DataTables.GetDouble(92). Example: a reference Z of 10
        ' and a scale of 2 give Z = 10 + 2 × GetDouble(92). All three annotations in this group
        ' use the same Y and Z, so they line up and differ only in X.
        p1 = New Point3d(PointXReader2.GetX(PointReader.GetPoint(CurveSourceFinder.Find(lastObj))), DataTables.GetDouble(13), CoordinateZ.GetZ(PointReader.GetPoint(CurveOwnerLookup.Find(lastObj))) + SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(92))
        ' p0 is p1 moved along X only, by DataTables.GetDouble(21). That offset is not multiplied
        ' by the SingletonHolder468 scale, so it stays the same size whatever the scale of
        ' lastObj.
        p0 = New Point3d(PointXReader2.GetX(p1) + DataTables.GetDouble(21), PointYReader2.GetY(p1), CoordinateZ.GetZ(p1))
        ' p2 is derived from p1 and the segment p1–p0. It must be recomputed after p0, because p0
        ' changes with every annotation.
        p2 = MidpointCalculator.Compute(p1, CurveFactory2.Create(p1, p0))
        ' CType does no range check when it turns an integer into an enum. An entry in
        ' DataTables.GetInt(5) that is not an AnnotationType member passes through unchecked. A
        ' new annotation document wrapper is created from doc for every annotation in this method.
        SingletonHolder069.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, p0, p1, p2))
        ' Annotation labels put the StringTable text first and the rounded value after it. The
        ' arrow labels further down do the opposite and put the value first. Rounding keeps
        ' DataTables.GetInt(2) digits, the same count used by every label in this method.
        DrawingAttributeSetter.SetText(SingletonHolder070.Fetch(Me), TextFormatter3.Join(StringTable.GetString(80486), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure01.Read(Me), DataTables.GetInt(2)))))

        ' Second annotation. Y and Z are the same as the first; only X changes, taken from
        ' InstancePointReader on lastObj.
        p1 = New Point3d(PointXReader2.GetX(InstancePointReader.Read(lastObj)), DataTables.GetDouble(13), CoordinateZ.GetZ(PointReader.GetPoint(CurveOwnerLookup.Find(lastObj))) + SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(92))
        ' p0 for the second annotation takes the same unscaled GetDouble(21) shift as the first.
        ' For example, an anchor at X = 40 with GetDouble(21) = 5 puts p0 at X = 45, with Y and Z
        ' copied from p1. GetDouble(21) is also the kind code of the first If/ElseIf branch below,
        ' so this one entry has two roles.
        p0 = New Point3d(PointXReader2.GetX(p1) + DataTables.GetDouble(21), PointYReader2.GetY(p1), CoordinateZ.GetZ(p1))
        ' p2 has to be rebuilt here. If the first annotation's p2 were reused, AnnotationFactory
        ' would get a third point that belongs to a different X from this annotation's p0 and p1.
        p2 = MidpointCalculator.Compute(p1, CurveFactory2.Create(p1, p0))
        ' The annotation goes into SingletonHolder071, but its text is set below through
        ' SingletonHolder072. Throughout this method each annotation, arrow and angle mark is
        ' assigned to one holder, and its label is fetched from the holder numbered one higher.
        SingletonHolder071.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, p0, p1, p2))
        ' BottomMeasure02 is read from Me, like BottomMeasure01 and BottomMeasure03. The only
        ' label in this method that reads a BottomMeasure from lastObj is the BottomMeasure04
        ' arrow label further down.
        DrawingAttributeSetter.SetText(SingletonHolder072.Fetch(Me), TextFormatter3.Join(StringTable.GetString(80502), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure02.Read(Me), DataTables.GetInt(2)))))

        ' Third annotation. X is the anchor point of the same CurveSourceFinder curve whose start
        ' point placed the first annotation, so the first and third mark the two reference points
        ' of one curve.
        p1 = New Point3d(PointXReader2.GetX(AnchorPointReader.GetPoint(CurveSourceFinder.Find(lastObj))), DataTables.GetDouble(13), CoordinateZ.GetZ(PointReader.GetPoint(CurveOwnerLookup.Find(lastObj))) + SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(92))
        ' As in the two annotations before it, p0 differs from p1 only in X. The p1–p0 segment
        ' therefore always runs along X, and its length is the size of GetDouble(21) whatever the
        ' scale of lastObj.
        p0 = New Point3d(PointXReader2.GetX(p1) + DataTables.GetDouble(21), PointYReader2.GetY(p1), CoordinateZ.GetZ(p1))
        ' p0 and p1 differ only in X, so the segment handed to CurveFactory2 has no Y or Z extent.
        ' If GetDouble(21) were zero, the two points would be the same point.
        p2 = MidpointCalculator.Compute(p1, CurveFactory2.Create(p1, p0))
        ' SingletonHolder069, SingletonHolder071 and SingletonHolder073 are the only holders this
        ' method writes for every kind. Every holder after them is written only inside a kind
        ' test, so for an unmatched kind those three annotations are the whole output.
        SingletonHolder073.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, p0, p1, p2))
        ' The third label differs from the first two only in its StringTable prefix, entry 80264,
        ' and in the value it reads, BottomMeasure03. All three use the same rounding digit count.
        DrawingAttributeSetter.SetText(SingletonHolder074.Fetch(Me), TextFormatter3.Join(StringTable.GetString(80264), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure03.Read(Me), DataTables.GetInt(2)))))

        ' ptA, ptB and rotVec are scratch values for the arrows. Each arrow sets ptA and ptB
        ' before use. rotVec is rebuilt from scratch wherever it is used.
        Dim ptA As Point3d
        ' ptB is the second end point of the point-based arrows. The control-point arrows later
        ' pass their points inline, so while those run ptA and ptB still hold the values of the
        ' last point-based arrow.
        Dim ptB As Point3d
        ' Within each block rotVec is assigned only for two objects: the anchor arrow between
        ' BottomCurve02 and BottomCurve03, and the AngleReader02 mark. Every other arrow and mark
        ' gets its vector from a call made at that spot.
        Dim rotVec As Vector3d

        ' This If stands alone and is not part of the If/ElseIf chain below. A kind equal to
        ' DataTables.GetDouble(58) runs this block and then one of the two later branches that
        ' also test GetDouble(58). The shared holders, from SingletonHolder076 up to
        ' SingletonHolder131, and the angle write-backs are therefore processed twice for that
        ' kind. VB's Or evaluates both GetKind calls.
        If BottomKinds.GetKind(Me) = DataTables.GetDouble(13) Or BottomKinds.GetKind(Me) = DataTables.GetDouble(58) Then

            ' Both points are taken at the curve length divided by DataTables.GetDouble(1), using
            ' the same divisor on both curves. The arrow therefore joins matching positions on
            ' BottomCurve01 and on the SingletonHolder075 curve.
            ptA = CurveParameterPoint.PointAt(BottomCurve01.Read(Me), CurveLengthCalculator.GetLength(BottomCurve01.Read(Me)) / DataTables.GetDouble(1))
            ' SingletonHolder075 is read but never assigned in this method, so its curve must
            ' already be on Me when this runs. If GetDouble(1) were zero, Double division would
            ' give Infinity or NaN rather than throw, and that value would reach PointAt.
            ' GetDouble(1) is also the kind code of the second chain branch.
            ptB = CurveParameterPoint.PointAt(SingletonHolder075.Fetch(Me), CurveLengthCalculator.GetLength(SingletonHolder075.Fetch(Me)) / DataTables.GetDouble(1))
            ' The offset here is DataTables.GetDouble(13) passed as it is. Every other arrow
            ' multiplies its offset by the SingletonHolder468 scale of lastObj.
            SingletonHolder076.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, DataTables.GetDouble(13), CurveFactory2.Create(ptA, ptB)))
            ' This label reads BottomMeasure04 from lastObj, not from Me. It carries no prefix or
            ' suffix text.
            DrawingAttributeSetter.SetText(SingletonHolder077.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure04.Read(lastObj), DataTables.GetInt(2))))

            ' Arrow between the start points of BottomCurve02 and BottomCurve03, drawn along the
            ' segment that joins them.
            ptA = PointReader.GetPoint(BottomCurve02.Read(Me))
            ' Both ends of this arrow are start points read through PointReader. The label below
            ' comes from BottomMeasure05 and is not computed from the distance between these two
            ' points, so the geometry and the text come from separate sources.
            ptB = PointReader.GetPoint(BottomCurve03.Read(Me))
            ' The offset is the scale times DataTables.GetDouble(33), negated. Example: a scale of
            ' 1.5 gives −1.5 × GetDouble(33). The arrows below that use the same factor keep the
            ' same sign, except where noted.
            SingletonHolder078.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), CurveFactory2.Create(ptA, ptB)))
            ' This label is only the rounded number, with no StringTable part. The same holds for
            ' every arrow label in this block up to BottomMeasure09. The control-point arrow
            ' labels after that add entry 80283.
            DrawingAttributeSetter.SetText(SingletonHolder079.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure05.Read(Me), DataTables.GetInt(2))))

            ' ptA takes its X from the CurveOwnerLookup point and its Y and Z from the start of
            ' BottomCurve02. ptA and ptB then differ only in X, so this arrow spans an X distance
            ' alone.
            ptA = New Point3d(PointXReader2.GetX(PointReader.GetPoint(CurveOwnerLookup.Find(lastObj))), PointYReader2.GetY(PointReader.GetPoint(BottomCurve02.Read(Me))), CoordinateZ.GetZ(PointReader.GetPoint(BottomCurve02.Read(Me))))
            ' Example: a CurveOwnerLookup point at X = 0 and a BottomCurve02 start at (30, 4, 7)
            ' give ptA = (0, 4, 7) and ptB = (30, 4, 7). The arrow then spans 30 units of X and
            ' nothing else.
            ptB = PointReader.GetPoint(BottomCurve02.Read(Me))
            ' This arrow gets exactly the same fourth argument as the start-point arrow between
            ' BottomCurve02 and BottomCurve03: the SingletonHolder468 scale times GetDouble(33),
            ' negated. A change to one of these offsets has to be repeated in the other to keep
            ' them matched.
            SingletonHolder080.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), CurveFactory2.Create(ptA, ptB)))
            ' The X-only span is labelled through SingletonHolder081 with BottomMeasure06 from Me.
            ' The text is not computed from ptA and ptB.
            DrawingAttributeSetter.SetText(SingletonHolder081.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure06.Read(Me), DataTables.GetInt(2))))

            ' Arrow between the anchor points of BottomCurve02 and BottomCurve03. Its direction is
            ' rotVec, not the segment between the points.
            ptA = AnchorPointReader.GetPoint(BottomCurve02.Read(Me))
            ' ptB is the anchor of BottomCurve03. Unlike the start-point arrow, this arrow's
            ' direction does not come from the line between ptA and ptB, so moving either anchor
            ' shifts the arrow ends but not its direction.
            ptB = AnchorPointReader.GetPoint(BottomCurve03.Read(Me))
            ' rotVec starts from DefaultPlaneFactory.Create() every time. No rotation left over
            ' from an earlier arrow carries into this one.
            rotVec = DefaultPlaneFactory.Create()
            ' Two rotations are applied in turn, first by CurveLengthProvider.GetValue(lastObj)
            ' about UnitVectorProvider's vector, then by the negated AngleConverter angle about
            ' NullVectorSource's vector. Rotations about different axes do not commute, so
            ' swapping these two calls gives a different direction.
            VectorMath.Rotate(rotVec, CurveLengthProvider.GetValue(lastObj), UnitVectorProvider.GetValue())
            ' The angle here is AngleConverter's value for lastObj with its sign flipped. The
            ' AngleReader02 mark further down applies the same negated rotation to its own vector,
            ' so the two directions stay consistent only while both keep the minus sign.
            VectorMath.Rotate(rotVec, -AngleConverter.GetAngle(lastObj), NullVectorSource.GetValue())
            ' The fifth argument is rotVec, not a segment or a vector built from the points. The
            ' direction of this arrow therefore depends only on lastObj values and not on where
            ' ptA and ptB lie.
            SingletonHolder082.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), rotVec))
            ' BottomMeasure07 is rounded like every other label. For example, if GetInt(2) kept
            ' two digits, 12.3456 would become 12.35 before NumberFormatter turned it into text.
            DrawingAttributeSetter.SetText(SingletonHolder083.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure07.Read(Me), DataTables.GetInt(2))))

            ' From the start of BottomCurve03 to the anchor of BottomCurve04. The direction is
            ' built from the two points themselves, so it follows them as they move.
            ptA = PointReader.GetPoint(BottomCurve03.Read(Me))
            ' ptB is read through AnchorPointReader. That reader also gives this arrow its
            ' direction, through VectorBuilder on the two points.
            ptB = AnchorPointReader.GetPoint(BottomCurve04.Read(Me))
            ' This offset uses DataTables.GetDouble(15) instead of GetDouble(33), still negated
            ' and scaled.
            SingletonHolder084.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(15), VectorBuilder.Create(VectorFromPointFactory.Create(ptA), VectorFromPointFactory.Create(ptB))))
            ' BottomMeasure08 labels the BottomCurve03-start to BottomCurve04-anchor arrow through
            ' SingletonHolder085.
            DrawingAttributeSetter.SetText(SingletonHolder085.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure08.Read(Me), DataTables.GetInt(2))))

            ' Same construction as the arrow above, with different curves and the offset sign
            ' flipped to positive. Only the sign distinguishes the two offsets.
            ptA = PointReader.GetPoint(BottomCurve02.Read(Me))
            ' ptB is the anchor of BottomCurve05, so this arrow runs from the start of one curve
            ' to the anchor of another, the same pattern as the arrow before it.
            ptB = AnchorPointReader.GetPoint(BottomCurve05.Read(Me))
            ' The direction is rebuilt from this pair of points by VectorBuilder, so it follows
            ' the line from the start of BottomCurve02 to the anchor of BottomCurve05. Nothing is
            ' carried over from the previous arrow's direction.
            SingletonHolder086.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(15), VectorBuilder.Create(VectorFromPointFactory.Create(ptA), VectorFromPointFactory.Create(ptB))))
            ' BottomMeasure09 is the last arrow label in this group with no StringTable suffix.
            ' Every control-point arrow label after it adds entry 80283.
            DrawingAttributeSetter.SetText(SingletonHolder087.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure09.Read(Me), DataTables.GetInt(2))))

            ' Control-point arrows on BottomCurve05. The first runs from index GetInt(2) to
            ' GetInt(0), the second from GetInt(1) to GetInt(4). The curve must have control
            ' points at all four indices. The arrow endpoints and the segment handed to
            ' CurveFactory2 come from the same indices, so each arrow lies along its own outline
            ' line.
            SingletonHolder088.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))))))
            ' Arrow labels put the value first and StringTable entry 80283 after it.
            DrawingAttributeSetter.SetText(SingletonHolder089.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure10.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            ' The second arrow on BottomCurve05 goes from index GetInt(1) to GetInt(4). This is
            ' the reverse of the last outline line, which runs from GetInt(4) to GetInt(1). On
            ' this curve both arrows therefore point against the order of the line chain.
            SingletonHolder090.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))))))
            ' Every control-point arrow label uses StringTable entry 80283, and every angle label
            ' uses 80281. The two suffixes are never mixed, so the text alone shows whether a
            ' label belongs to an arrow or to an angle.
            DrawingAttributeSetter.SetText(SingletonHolder091.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure11.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            ' Three lines chain the control points in the order GetInt(0), GetInt(2), GetInt(4),
            ' GetInt(1). Each line starts where the previous one ends, which draws the outline of
            ' the control polygon the two arrows measure.
            SingletonHolder092.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))))))
            ' No arrow is built along this middle line, from GetInt(2) to GetInt(4). On
            ' BottomCurve05, BottomCurve06, BottomCurve04 and BottomCurve07 only the first and
            ' last lines of the chain have arrows over them.
            SingletonHolder093.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))))))
            ' Lines are built with CurveConverter2.Create(New Line(...)), while the arrows get
            ' their segment from CurveFactory2.Create. These are different builders, even though
            ' both receive two control-point locations.
            SingletonHolder094.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))))))

            ' BottomCurve06 gets the same two arrows, in the same index order, and the same three
            ' lines as BottomCurve05.
            SingletonHolder095.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))))))
            ' BottomMeasure12 and BottomMeasure13 label the two arrows on BottomCurve06. The
            ' numbering continues from BottomMeasure10 and BottomMeasure11 on BottomCurve05, with
            ' two consecutive entries per curve.
            DrawingAttributeSetter.SetText(SingletonHolder096.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure12.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            ' As on BottomCurve05, this arrow reads index GetInt(1) and then GetInt(4).
            ' BottomCurve06 therefore needs control points at the same four indices as
            ' BottomCurve05.
            SingletonHolder097.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))))))
            ' SingletonHolder098 carries the text for the GetInt(1)-to-GetInt(4) arrow on
            ' BottomCurve06.
            DrawingAttributeSetter.SetText(SingletonHolder098.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure13.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            ' The BottomCurve06 chain fills SingletonHolder099, SingletonHolder1002 and
            ' SingletonHolder101, in chain order.
            SingletonHolder099.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))))))
            ' The middle line of the BottomCurve06 chain is stored in SingletonHolder1002. No
            ' SingletonHolder100 is written in this method, so code that looks for this line has
            ' to use that name.
            SingletonHolder1002.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))))))
            SingletonHolder101.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))))))

            ' On BottomCurve04 the arrows run the other way: GetInt(0) to GetInt(2), and GetInt(4)
            ' to GetInt(1). The three lines are the same chain as on the other curves.
            SingletonHolder102.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))))))
            ' BottomMeasure14 labels the GetInt(0)-to-GetInt(2) arrow. On BottomCurve04 that arrow
            ' runs the same way as the first chain line, unlike the reversed arrow on
            ' BottomCurve05 and BottomCurve06.
            DrawingAttributeSetter.SetText(SingletonHolder103.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure14.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            ' The second arrow, from GetInt(4) to GetInt(1), matches the direction of the last
            ' chain line on this curve exactly.
            SingletonHolder104.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))))))
            ' BottomMeasure15 goes to SingletonHolder105. BottomCurve04 therefore uses
            ' BottomMeasure14 and BottomMeasure15, the next pair after BottomCurve06's.
            DrawingAttributeSetter.SetText(SingletonHolder105.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure15.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            ' The chain lines are built in the same order as on BottomCurve05, even though the
            ' arrows run the other way. SingletonHolder106 to SingletonHolder108 therefore match
            ' SingletonHolder092 to SingletonHolder094 index for index.
            SingletonHolder106.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder107.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))))))
            SingletonHolder108.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))))))

            ' BottomCurve07 uses the same arrow order as BottomCurve04.
            SingletonHolder109.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))))))
            ' BottomMeasure16 and BottomMeasure17 label the two arrows on BottomCurve07, which
            ' closes the run of BottomMeasure pairs that began with BottomCurve05.
            DrawingAttributeSetter.SetText(SingletonHolder110.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure16.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            ' On BottomCurve07, as on BottomCurve04, the second arrow runs from GetInt(4) to
            ' GetInt(1), along the last chain line.
            SingletonHolder111.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SingletonHolder112.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure17.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder113.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder114.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))))))
            ' SingletonHolder115 closes the last chain of this group. The angle marks that follow
            ' take their origins from BottomCurve04, BottomCurve05, BottomCurve06 and
            ' BottomCurve07, the same curves whose control points were just measured.
            SingletonHolder115.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))))))

            ' A stored angle exactly equal to DataTables.GetDouble(13) is replaced by
            ' DataTables.GetDouble(16) before the mark is built. The write goes into Me, so the
            ' replaced value stays after this method returns. It must happen before the dimension
            ' and label below, because both read the angle again.
            If AngleReader01.Read(Me) = DataTables.GetDouble(13) Then AngleWriter01.Write(Me, DataTables.GetDouble(16))
            ' The angle mark has its origin at the start of BottomCurve04. Its radius is the scale
            ' times DataTables.GetDouble(16), and its last argument is the scale times
            ' DataTables.GetDouble(10). The angle is passed negated, as for AngleReader01 to
            ' AngleReader04 and AngleReader11. AngleReader05 to AngleReader10 are passed
            ' unnegated.
            SingletonHolder116.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader01.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            ' The label test is an exact floating-point comparison against
            ' DataTables.GetDouble(16). A value equal to it, including one just replaced above,
            ' shows IntFormatter's text of DataTables.GetInt(0). Any other angle a is shown as a ×
            ' GetDouble(32) ÷ GetDouble(31), rounded to GetInt(2) digits. Both label forms end
            ' with StringTable entry 80281.
            If AngleReader01.Read(Me) = DataTables.GetDouble(16) Then
                ' IntFormatter formats the integer GetInt(0), not the angle, so this label text
                ' stays the same whatever GetDouble(16) is. GetInt(0) is also a control-point
                ' index and the value the flag tests compare with, so changing it affects all
                ' three uses.
                DrawingAttributeSetter.SetText(SingletonHolder117.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                ' Example: with an angle of 0.5, and if GetDouble(32) were 4 and GetDouble(31)
                ' were 2, the value is 0.5 × 4 ÷ 2 = 1, then rounded to GetInt(2) digits. The
                ' label formats the stored angle, not the negated value passed to the mark, so the
                ' text keeps the stored sign.
                DrawingAttributeSetter.SetText(SingletonHolder117.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader01.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' rotVec is reset here, so the two rotations applied for the anchor arrow above do not
            ' carry into this angle mark. Only the single rotation by the negated AngleConverter
            ' angle is applied.
            rotVec = NullVectorSource.GetValue()
            ' Only AngleConverter's angle is applied to this vector. The CurveLengthProvider
            ' rotation used for the anchor arrow is left out, so this mark's direction and that
            ' arrow's differ by exactly that first rotation.
            VectorMath.Rotate(rotVec, -AngleConverter.GetAngle(lastObj), NullVectorSource.GetValue())
            ' AngleWriter02 writes the same GetDouble(16) replacement as the other angle slots.
            ' After this line, an AngleReader02 that held GetDouble(13) builds its mark with
            ' −GetDouble(16).
            If AngleReader02.Read(Me) = DataTables.GetDouble(13) Then AngleWriter02.Write(Me, DataTables.GetDouble(16))
            ' This mark has its origin at the anchor of BottomCurve07 and uses the rotated rotVec
            ' as its direction. The other marks in this group pass NullVectorSource's vector
            ' directly.
            SingletonHolder118.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve07.Read(Me)), baseVec, rotVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader02.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            ' Both arms of this test write SingletonHolder119, so whichever arm runs, the label's
            ' earlier text is replaced.
            If AngleReader02.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder119.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                ' This is the same conversion as the AngleReader01 label, applied to
                ' AngleReader02's stored, unnegated value.
                DrawingAttributeSetter.SetText(SingletonHolder119.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader02.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' AngleReader03's mark has its origin at the anchor of BottomCurve04. AngleReader01
            ' and AngleReader04 both have theirs at the start of that curve, so BottomCurve04
            ' carries three angle marks.
            If AngleReader03.Read(Me) = DataTables.GetDouble(13) Then AngleWriter03.Write(Me, DataTables.GetDouble(16))
            ' Same as the BottomCurve04 mark above, but with the origin at the curve's anchor
            ' point and the angle taken from AngleReader03.
            SingletonHolder120.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader03.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            ' The label test comes after the mark, so it sees the angle as it stands after any
            ' replacement just made.
            If AngleReader03.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder121.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                ' SingletonHolder121 receives the converted AngleReader03 angle whenever that
                ' angle differs from GetDouble(16) by any amount, however small.
                DrawingAttributeSetter.SetText(SingletonHolder121.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader03.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' AngleReader04 and AngleReader01 share the start of BottomCurve04 as origin and the
            ' same radius factor. Their marks differ only in the angle and in the last argument,
            ' which for this mark comes from InstanceScaleReader.
            If AngleReader04.Read(Me) = DataTables.GetDouble(13) Then AngleWriter04.Write(Me, DataTables.GetDouble(16))
            ' The last argument here is InstanceScaleReader.Read(lastObj) times
            ' DataTables.GetDouble(8), not the SingletonHolder468 scale times GetDouble(10). The
            ' AngleReader08 mark does the same.
            SingletonHolder122.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader04.Read(Me), InstanceScaleReader.Read(lastObj) * DataTables.GetDouble(8)))
            ' Labelling follows the same rule as the other angles, even though the mark's last
            ' argument uses a different scale source.
            If AngleReader04.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder123.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                ' SingletonHolder123 is the label holder for the AngleReader04 mark in every block
                ' that builds it.
                DrawingAttributeSetter.SetText(SingletonHolder123.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader04.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' AngleReader05's mark sits at the anchor of BottomCurve05 and takes its angle
            ' unnegated. A stored 0.3 goes in as 0.3, where the first four marks would pass −0.3.
            If AngleReader05.Read(Me) = DataTables.GetDouble(13) Then AngleWriter05.Write(Me, DataTables.GetDouble(16))
            ' From here on the angles go in without negation. Flipping a sign changes which way
            ' the arc is drawn from its direction vector.
            SingletonHolder124.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader05.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            ' Both label forms end with entry 80281, so only the leading part changes between the
            ' GetInt(0) text and the converted value.
            If AngleReader05.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder125.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                ' SingletonHolder125 is the label holder paired with the AngleReader05 mark in
                ' SingletonHolder124.
                DrawingAttributeSetter.SetText(SingletonHolder125.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader05.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' AngleReader06 is the only angle whose mark has its origin on BottomCurve06, at the
            ' curve's anchor point.
            If AngleReader06.Read(Me) = DataTables.GetDouble(13) Then AngleWriter06.Write(Me, DataTables.GetDouble(16))
            ' Apart from the curve, this mark matches the AngleReader05 mark: the same vector
            ' source, the same radius factor, an unnegated angle and the same GetDouble(10) last
            ' factor.
            SingletonHolder126.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve06.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader06.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader06.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder127.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                ' SingletonHolder127 is the label holder paired with SingletonHolder126.
                DrawingAttributeSetter.SetText(SingletonHolder127.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader06.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' AngleReader07 and AngleReader08 both use the start of BottomCurve05 as their origin,
            ' and AngleReader05 uses its anchor. BottomCurve05 therefore carries three marks.
            If AngleReader07.Read(Me) = DataTables.GetDouble(13) Then AngleWriter07.Write(Me, DataTables.GetDouble(16))
            ' This mark and the AngleReader08 mark share origin, vector and radius. They differ in
            ' the angle and in the last argument, since AngleReader08 takes its last argument from
            ' InstanceScaleReader.
            SingletonHolder128.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader07.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader07.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder129.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                ' SingletonHolder129 takes AngleReader07's label.
                DrawingAttributeSetter.SetText(SingletonHolder129.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader07.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' AngleReader08 is the last write-back in this block. After it, every one of the eight
            ' angle slots that equalled GetDouble(13) on entry holds GetDouble(16).
            If AngleReader08.Read(Me) = DataTables.GetDouble(13) Then AngleWriter08.Write(Me, DataTables.GetDouble(16))
            ' The last argument uses InstanceScaleReader and DataTables.GetDouble(8), as in the
            ' AngleReader04 mark.
            SingletonHolder130.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader08.Read(Me), InstanceScaleReader.Read(lastObj) * DataTables.GetDouble(8)))
            ' With an instance scale of 2, the mark above gets 2 × GetDouble(8) as its last
            ' argument, independent of the SingletonHolder468 scale used for its radius.
            If AngleReader08.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder131.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                ' This is the last statement of the standalone block. Control then reaches the
                ' If/ElseIf chain, which tests the kind again from scratch.
                DrawingAttributeSetter.SetText(SingletonHolder131.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader08.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

        End If

        ' Start of the If/ElseIf chain: at most one of the three kind branches runs. Most of each
        ' branch repeats the same arrows, lines and marks as the block above. A change to one
        ' measurement has to be made in every branch that builds it, or the kinds will drift
        ' apart.
        If BottomKinds.GetKind(Me) = DataTables.GetDouble(21) Then

            ' The seven arrows from BottomCurve01 to BottomCurve05 are built exactly as in the
            ' first kind block, into the same holders and with the same labels.
            ptA = CurveParameterPoint.PointAt(BottomCurve01.Read(Me), CurveLengthCalculator.GetLength(BottomCurve01.Read(Me)) / DataTables.GetDouble(1))
            ' ptB uses the same GetDouble(1) divisor as ptA. If only one of the two divisions were
            ' changed, the arrow would join positions that no longer match.
            ptB = CurveParameterPoint.PointAt(SingletonHolder075.Fetch(Me), CurveLengthCalculator.GetLength(SingletonHolder075.Fetch(Me)) / DataTables.GetDouble(1))
            ' SingletonHolder076 takes the unscaled GetDouble(13) offset in every branch, so this
            ' arrow does not follow the SingletonHolder468 scale of lastObj for any kind.
            SingletonHolder076.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, DataTables.GetDouble(13), CurveFactory2.Create(ptA, ptB)))
            ' BottomMeasure04 is read from lastObj here as well, the same as in every block that
            ' builds this label.
            DrawingAttributeSetter.SetText(SingletonHolder077.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure04.Read(lastObj), DataTables.GetInt(2))))

            ptA = PointReader.GetPoint(BottomCurve02.Read(Me))
            ptB = PointReader.GetPoint(BottomCurve03.Read(Me))
            ' SingletonHolder078 receives the same negated, scaled GetDouble(33) offset as in the
            ' standalone block, so kind GetDouble(21) and kind GetDouble(13) place this arrow
            ' identically.
            SingletonHolder078.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), CurveFactory2.Create(ptA, ptB)))
            DrawingAttributeSetter.SetText(SingletonHolder079.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure05.Read(Me), DataTables.GetInt(2))))

            ' The X-only arrow is built from the same three sources as before: the
            ' CurveOwnerLookup point on lastObj and the start of BottomCurve02 on Me.
            ptA = New Point3d(PointXReader2.GetX(PointReader.GetPoint(CurveOwnerLookup.Find(lastObj))), PointYReader2.GetY(PointReader.GetPoint(BottomCurve02.Read(Me))), CoordinateZ.GetZ(PointReader.GetPoint(BottomCurve02.Read(Me))))
            ptB = PointReader.GetPoint(BottomCurve02.Read(Me))
            SingletonHolder080.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), CurveFactory2.Create(ptA, ptB)))
            DrawingAttributeSetter.SetText(SingletonHolder081.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure06.Read(Me), DataTables.GetInt(2))))

            ptA = AnchorPointReader.GetPoint(BottomCurve02.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve03.Read(Me))
            ' The rotation order must stay the same as in the other branches: the
            ' CurveLengthProvider angle first, then AngleConverter's. Otherwise SingletonHolder082
            ' would get a different direction depending on the kind.
            rotVec = DefaultPlaneFactory.Create()
            VectorMath.Rotate(rotVec, CurveLengthProvider.GetValue(lastObj), UnitVectorProvider.GetValue())
            VectorMath.Rotate(rotVec, -AngleConverter.GetAngle(lastObj), NullVectorSource.GetValue())
            ' This arrow's fourth argument is the same as in the other blocks, so only rotVec
            ' could make this kind's anchor arrow differ.
            SingletonHolder082.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), rotVec))
            DrawingAttributeSetter.SetText(SingletonHolder083.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure07.Read(Me), DataTables.GetInt(2))))

            ptA = PointReader.GetPoint(BottomCurve03.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve04.Read(Me))
            ' The negated GetDouble(15) offset and the VectorBuilder direction match the
            ' standalone block.
            SingletonHolder084.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(15), VectorBuilder.Create(VectorFromPointFactory.Create(ptA), VectorFromPointFactory.Create(ptB))))
            DrawingAttributeSetter.SetText(SingletonHolder085.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure08.Read(Me), DataTables.GetInt(2))))

            ptA = PointReader.GetPoint(BottomCurve02.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve05.Read(Me))
            ' The positive GetDouble(15) offset matches the standalone block as well.
            SingletonHolder086.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(15), VectorBuilder.Create(VectorFromPointFactory.Create(ptA), VectorFromPointFactory.Create(ptB))))
            DrawingAttributeSetter.SetText(SingletonHolder087.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure09.Read(Me), DataTables.GetInt(2))))

            ' Two arrows join the same two points of BottomCurve08, start to anchor and anchor to
            ' start. They use different direction vectors, DefaultPlaneFactory's and
            ' NullVectorSource's, and carry separate labels from BottomMeasure18 and
            ' BottomMeasure19.
            SingletonHolder132.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(BottomCurve08.Read(Me)), AnchorPointReader.GetPoint(BottomCurve08.Read(Me)), baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), DefaultPlaneFactory.Create()))
            ' BottomMeasure18 labels the start-to-anchor arrow on BottomCurve08, and
            ' BottomMeasure19 labels the reverse one. Both arrows take a positive scaled
            ' GetDouble(33), the opposite sign from the BottomCurve02 arrows.
            DrawingAttributeSetter.SetText(SingletonHolder133.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure18.Read(Me), DataTables.GetInt(2))))
            ' With the points swapped and NullVectorSource's vector in place of
            ' DefaultPlaneFactory's, this is a second arrow over the same span. With a scale of 3,
            ' both arrows get a fourth argument of 3 × GetDouble(33).
            SingletonHolder134.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetPoint(BottomCurve08.Read(Me)), PointReader.GetPoint(BottomCurve08.Read(Me)), baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), NullVectorSource.GetValue()))
            ' SingletonHolder132 to SingletonHolder135 are written only by the three chain
            ' branches, never by the standalone block. A kind GetDouble(13) bottom leaves them as
            ' they were.
            DrawingAttributeSetter.SetText(SingletonHolder135.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure19.Read(Me), DataTables.GetInt(2))))

            ' The control-point arrows and outline lines for BottomCurve05, BottomCurve06,
            ' BottomCurve04 and BottomCurve07 are the same as in the first kind block.
            SingletonHolder088.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))))))
            ' The BottomCurve05 arrow labels here read the same BottomMeasure10 and
            ' BottomMeasure11 into the same holders as the standalone block.
            DrawingAttributeSetter.SetText(SingletonHolder089.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure10.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder090.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))))))
            DrawingAttributeSetter.SetText(SingletonHolder091.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure11.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder092.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder093.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))))))
            SingletonHolder094.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))))))

            SingletonHolder095.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))))))
            DrawingAttributeSetter.SetText(SingletonHolder096.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure12.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder097.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))))))
            DrawingAttributeSetter.SetText(SingletonHolder098.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure13.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder099.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))))))
            ' SingletonHolder1002 is written here too, so every branch that builds the
            ' BottomCurve06 chain stores its middle line under that name.
            SingletonHolder1002.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))))))
            SingletonHolder101.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))))))

            SingletonHolder102.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))))))
            DrawingAttributeSetter.SetText(SingletonHolder103.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure14.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder104.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SingletonHolder105.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure15.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder106.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder107.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))))))
            ' SingletonHolder108 ends the BottomCurve04 chain at index GetInt(1), as in the other
            ' blocks.
            SingletonHolder108.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))))))

            SingletonHolder109.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))))))
            DrawingAttributeSetter.SetText(SingletonHolder110.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure16.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder111.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SingletonHolder112.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure17.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder113.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder114.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))))))
            ' At this point the branch has covered BottomCurve04 to BottomCurve07. BottomCurve08
            ' and BottomCurve09 follow, and they are built only in this branch and the two after
            ' it.
            SingletonHolder115.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))))))

            ' The flag is turned into 1 or 0 and compared with DataTables.GetInt(0). When the
            ' comparison matches, BottomCurve08 gets both arrows and all three lines.
            If If(BottomFlagReader.Read(Me), 1, 0) = DataTables.GetInt(0) Then
                ' The first BottomCurve08 arrow and its label are the same in both arms of the
                ' flag test. Only SingletonHolder138, SingletonHolder139 and SingletonHolder142
                ' depend on the flag.
                SingletonHolder136.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                DrawingAttributeSetter.SetText(SingletonHolder137.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure20.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                ' This second arrow runs from GetInt(4) to GetInt(1), the same order as on
                ' BottomCurve04 and BottomCurve07.
                SingletonHolder138.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(1))))))
                ' BottomMeasure21 is read only when the flag test matches. In the other arm no
                ' text is set for this arrow.
                DrawingAttributeSetter.SetText(SingletonHolder139.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure21.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder140.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                SingletonHolder141.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))))))
                ' SingletonHolder142, the line from GetInt(4) to GetInt(1), is the part of the
                ' chain that the other arm leaves out.
                SingletonHolder142.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(1))))))
            Else
                ' Here BottomCurve08 gets only the first arrow and the first two lines.
                ' SingletonHolder138, SingletonHolder139 and SingletonHolder142 are not assigned
                ' in this case, so they keep whatever they held before this call.
                SingletonHolder136.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                ' The label for the single arrow is the same BottomMeasure20 text that the full
                ' arm writes.
                DrawingAttributeSetter.SetText(SingletonHolder137.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure20.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder140.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                ' With only the first two lines written, the chain on BottomCurve08 ends at index
                ' GetInt(4), and no line reaches GetInt(1).
                SingletonHolder141.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))))))
            End If

            ' The full BottomCurve09 set: two arrows and the three-line chain, with the same index
            ' order as BottomCurve04.
            SingletonHolder143.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))))))
            ' For this kind BottomCurve09 always gets its full set, labelled by BottomMeasure22
            ' and BottomMeasure23. The kind GetDouble(58) case in the later branches gets less.
            DrawingAttributeSetter.SetText(SingletonHolder144.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure22.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder145.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SingletonHolder146.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure23.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder147.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder148.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))))))
            ' SingletonHolder149 is written for kind GetDouble(21) and for kind GetDouble(1), but
            ' not for kind GetDouble(58).
            SingletonHolder149.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(1))))))

            ' Angle marks AngleReader01 to AngleReader08 repeat the first kind block, sentinel
            ' replacement and label rules included.
            If AngleReader01.Read(Me) = DataTables.GetDouble(13) Then AngleWriter01.Write(Me, DataTables.GetDouble(16))
            ' SingletonHolder116 receives the same mark as in the standalone block. For kind
            ' GetDouble(21) this is the only place it is written in the call.
            SingletonHolder116.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader01.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader01.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder117.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder117.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader01.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' rotVec is reassigned before the AngleReader02 mark in the same place as in the
            ' standalone block. The mark therefore starts from NullVectorSource's vector and not
            ' from the anchor arrow's rotated direction.
            rotVec = NullVectorSource.GetValue()
            VectorMath.Rotate(rotVec, -AngleConverter.GetAngle(lastObj), NullVectorSource.GetValue())
            If AngleReader02.Read(Me) = DataTables.GetDouble(13) Then AngleWriter02.Write(Me, DataTables.GetDouble(16))
            ' SingletonHolder118 is the only angle mark in each block that takes rotVec. Every
            ' other mark gets its vector from a call made at that spot.
            SingletonHolder118.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve07.Read(Me)), baseVec, rotVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader02.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader02.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder119.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder119.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader02.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader03.Read(Me) = DataTables.GetDouble(13) Then AngleWriter03.Write(Me, DataTables.GetDouble(16))
            SingletonHolder120.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader03.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader03.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder121.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder121.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader03.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader04.Read(Me) = DataTables.GetDouble(13) Then AngleWriter04.Write(Me, DataTables.GetDouble(16))
            ' As in the standalone block, AngleReader04's last argument is the InstanceScaleReader
            ' value times GetDouble(8). With an instance scale of 2 that is 2 × GetDouble(8),
            ' independent of SingletonHolder468.
            SingletonHolder122.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader04.Read(Me), InstanceScaleReader.Read(lastObj) * DataTables.GetDouble(8)))
            If AngleReader04.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder123.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder123.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader04.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader05.Read(Me) = DataTables.GetDouble(13) Then AngleWriter05.Write(Me, DataTables.GetDouble(16))
            ' From here on, the angles again go into the marks unnegated, exactly as in the
            ' standalone block.
            SingletonHolder124.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader05.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader05.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder125.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder125.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader05.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader06.Read(Me) = DataTables.GetDouble(13) Then AngleWriter06.Write(Me, DataTables.GetDouble(16))
            SingletonHolder126.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve06.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader06.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader06.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder127.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder127.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader06.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader07.Read(Me) = DataTables.GetDouble(13) Then AngleWriter07.Write(Me, DataTables.GetDouble(16))
            ' AngleReader07's mark is built at the start of BottomCurve05, the same origin it uses
            ' in the standalone block.
            SingletonHolder128.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader07.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader07.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder129.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder129.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader07.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader08.Read(Me) = DataTables.GetDouble(13) Then AngleWriter08.Write(Me, DataTables.GetDouble(16))
            ' The AngleReader08 mark repeats the InstanceScaleReader form used for AngleReader04.
            SingletonHolder130.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader08.Read(Me), InstanceScaleReader.Read(lastObj) * DataTables.GetDouble(8)))
            If AngleReader08.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder131.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder131.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader08.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' The AngleReader09 mark has its origin at the start of BottomCurve08 and a unitized
            ' DefaultPlaneFactory vector as its direction. Its radius is the scale times
            ' DataTables.GetDouble(33), and GetDouble(16) moves to the last argument, the reverse
            ' of the marks above.
            If AngleReader09.Read(Me) = DataTables.GetDouble(13) Then AngleWriter09.Write(Me, DataTables.GetDouble(16))
            ' DefaultPlaneFactory's vector is passed through VectorUnitizer for this mark. The
            ' SingletonHolder132 arrow, which starts at the same BottomCurve08 point, takes that
            ' vector without unitizing it.
            SingletonHolder150.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve08.Read(Me)), baseVec, VectorUnitizer.Unitize(DefaultPlaneFactory.Create()), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), AngleReader09.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16)))
            ' The AngleReader09 label uses the same two forms as the other angles, through
            ' SingletonHolder151.
            If AngleReader09.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder151.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder151.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader09.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' The annotation's X is the InstancePointReader X minus BottomMeasure24, so the
            ' annotation shifts with the value it labels. Z is the scale times
            ' DataTables.GetDouble(50), negated. Unlike the first three annotations, it is not
            ' measured up from a reference point.
            p1 = New Point3d(PointXReader2.GetX(InstancePointReader.Read(lastObj)) - BottomMeasure24.Read(Me), DataTables.GetDouble(13), -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(50))
            ' p0 keeps the unscaled GetDouble(21) shift, while p1's Z here is scaled. Example:
            ' with a scale of 2, an X of 100 and a BottomMeasure24 of 12, p1.X = 88 and p0.X = 88
            ' + GetDouble(21), both at Z = −2 × GetDouble(50).
            p0 = New Point3d(PointXReader2.GetX(p1) + DataTables.GetDouble(21), PointYReader2.GetY(p1), CoordinateZ.GetZ(p1))
            ' p2 is recomputed from this branch's own p1 and p0, so nothing from the three leading
            ' annotations reaches this one.
            p2 = MidpointCalculator.Compute(p1, CurveFactory2.Create(p1, p0))
            ' Only this branch writes SingletonHolder152 and SingletonHolder153. For any other
            ' kind they keep their earlier content.
            SingletonHolder152.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, p0, p1, p2))
            ' The label shows the same BottomMeasure24 value that shifted the anchor, so the
            ' position and the text stay consistent.
            DrawingAttributeSetter.SetText(SingletonHolder153.Fetch(Me), TextFormatter3.Join(StringTable.GetString(80153), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure24.Read(Me), DataTables.GetInt(2)))))

        ElseIf BottomKinds.GetKind(Me) = DataTables.GetDouble(1) Or BottomKinds.GetKind(Me) = DataTables.GetDouble(58) And If(ObjectFlagChecker.Check(Me), 1, 0) = DataTables.GetInt(0) Then

            ' VB's And binds tighter than Or, so the condition reads kind = GetDouble(1) Or (kind
            ' = GetDouble(58) And flag test). Kind GetDouble(1) always takes this branch whatever
            ' ObjectFlagChecker returns. Kind GetDouble(58) takes it only when the flag, turned
            ' into 1 or 0, equals DataTables.GetInt(0).
            ptA = CurveParameterPoint.PointAt(BottomCurve01.Read(Me), CurveLengthCalculator.GetLength(BottomCurve01.Read(Me)) / DataTables.GetDouble(1))
            ptB = CurveParameterPoint.PointAt(SingletonHolder075.Fetch(Me), CurveLengthCalculator.GetLength(SingletonHolder075.Fetch(Me)) / DataTables.GetDouble(1))
            SingletonHolder076.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, DataTables.GetDouble(13), CurveFactory2.Create(ptA, ptB)))
            ' For kind GetDouble(58) with the flag test met, this text is set twice in one call,
            ' first in the standalone block and again here. The write here is the one that
            ' remains.
            DrawingAttributeSetter.SetText(SingletonHolder077.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure04.Read(lastObj), DataTables.GetInt(2))))

            ptA = PointReader.GetPoint(BottomCurve02.Read(Me))
            ptB = PointReader.GetPoint(BottomCurve03.Read(Me))
            ' SingletonHolder078 is rebuilt here as well. For kind GetDouble(58) it ends up
            ' holding this branch's arrow.
            SingletonHolder078.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), CurveFactory2.Create(ptA, ptB)))
            DrawingAttributeSetter.SetText(SingletonHolder079.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure05.Read(Me), DataTables.GetInt(2))))

            ptA = New Point3d(PointXReader2.GetX(PointReader.GetPoint(CurveOwnerLookup.Find(lastObj))), PointYReader2.GetY(PointReader.GetPoint(BottomCurve02.Read(Me))), CoordinateZ.GetZ(PointReader.GetPoint(BottomCurve02.Read(Me))))
            ptB = PointReader.GetPoint(BottomCurve02.Read(Me))
            ' The X-only arrow follows the same construction as in every other block.
            SingletonHolder080.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), CurveFactory2.Create(ptA, ptB)))
            DrawingAttributeSetter.SetText(SingletonHolder081.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure06.Read(Me), DataTables.GetInt(2))))

            ptA = AnchorPointReader.GetPoint(BottomCurve02.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve03.Read(Me))
            rotVec = DefaultPlaneFactory.Create()
            VectorMath.Rotate(rotVec, CurveLengthProvider.GetValue(lastObj), UnitVectorProvider.GetValue())
            ' This rotation order repeats the standalone block's. When both run,
            ' SingletonHolder082 holds the arrow from the later pass.
            VectorMath.Rotate(rotVec, -AngleConverter.GetAngle(lastObj), NullVectorSource.GetValue())
            SingletonHolder082.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), rotVec))
            DrawingAttributeSetter.SetText(SingletonHolder083.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure07.Read(Me), DataTables.GetInt(2))))

            ptA = PointReader.GetPoint(BottomCurve03.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve04.Read(Me))
            ' SingletonHolder084 gets the negated GetDouble(15) offset, as in the other branches.
            SingletonHolder084.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(15), VectorBuilder.Create(VectorFromPointFactory.Create(ptA), VectorFromPointFactory.Create(ptB))))
            DrawingAttributeSetter.SetText(SingletonHolder085.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure08.Read(Me), DataTables.GetInt(2))))

            ptA = PointReader.GetPoint(BottomCurve02.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve05.Read(Me))
            ' SingletonHolder086 gets the positive GetDouble(15) offset, as in the other branches.
            SingletonHolder086.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(15), VectorBuilder.Create(VectorFromPointFactory.Create(ptA), VectorFromPointFactory.Create(ptB))))
            DrawingAttributeSetter.SetText(SingletonHolder087.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure09.Read(Me), DataTables.GetInt(2))))

            ' The two BottomCurve08 arrows match the previous branch. The next two, on the
            ' SingletonHolder154 curve and on BottomCurve10, use DataTables.GetDouble(16) as their
            ' offset factor.
            SingletonHolder132.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(BottomCurve08.Read(Me)), AnchorPointReader.GetPoint(BottomCurve08.Read(Me)), baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), DefaultPlaneFactory.Create()))
            ' BottomMeasure18 labels the first BottomCurve08 arrow in this branch too, through
            ' SingletonHolder133.
            DrawingAttributeSetter.SetText(SingletonHolder133.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure18.Read(Me), DataTables.GetInt(2))))
            SingletonHolder134.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetPoint(BottomCurve08.Read(Me)), PointReader.GetPoint(BottomCurve08.Read(Me)), baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), NullVectorSource.GetValue()))
            ' The two BottomCurve08 arrows here are written into the same holders as in the kind
            ' GetDouble(21) branch.
            DrawingAttributeSetter.SetText(SingletonHolder135.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure19.Read(Me), DataTables.GetInt(2))))
            ' SingletonHolder154 is only read here. Its curve must already be set on Me before
            ' this runs.
            SingletonHolder155.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(SingletonHolder154.Fetch(Me)), AnchorPointReader.GetPoint(SingletonHolder154.Fetch(Me)), baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), DefaultPlaneFactory.Create()))
            ' BottomMeasure25 labels the SingletonHolder154 arrow. At the end of this branch it
            ' also labels the SingletonHolder161 annotation, with StringTable entry 80048 in
            ' front.
            DrawingAttributeSetter.SetText(SingletonHolder156.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure25.Read(Me), DataTables.GetInt(2))))
            ' BottomCurve10 gets a start-to-anchor arrow with NullVectorSource's vector, the same
            ' way SingletonHolder134 uses it on BottomCurve08. Its fourth argument is positive:
            ' the scale times GetDouble(16).
            SingletonHolder157.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(BottomCurve10.Read(Me)), AnchorPointReader.GetPoint(BottomCurve10.Read(Me)), baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), NullVectorSource.GetValue()))
            ' BottomMeasure26 is shared in the same way: it labels this arrow and the
            ' SingletonHolder163 annotation.
            DrawingAttributeSetter.SetText(SingletonHolder158.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure26.Read(Me), DataTables.GetInt(2))))

            ' The control-point arrows and lines for BottomCurve05, BottomCurve06, BottomCurve04
            ' and BottomCurve07 repeat those of the other kinds.
            SingletonHolder088.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))))))
            ' The BottomCurve05 arrow labels match those of the other blocks.
            DrawingAttributeSetter.SetText(SingletonHolder089.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure10.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder090.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))))))
            DrawingAttributeSetter.SetText(SingletonHolder091.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure11.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder092.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder093.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))))))
            SingletonHolder094.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))))))

            SingletonHolder095.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))))))
            DrawingAttributeSetter.SetText(SingletonHolder096.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure12.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder097.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))))))
            DrawingAttributeSetter.SetText(SingletonHolder098.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure13.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder099.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))))))
            ' The middle BottomCurve06 line is stored in SingletonHolder1002 again.
            SingletonHolder1002.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))))))
            SingletonHolder101.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))))))

            SingletonHolder102.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))))))
            DrawingAttributeSetter.SetText(SingletonHolder103.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure14.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder104.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SingletonHolder105.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure15.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder106.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder107.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))))))
            SingletonHolder108.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))))))

            SingletonHolder109.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))))))
            DrawingAttributeSetter.SetText(SingletonHolder110.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure16.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder111.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SingletonHolder112.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure17.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder113.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder114.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))))))
            ' This ends the BottomCurve07 set. Everything before it in this branch is also built
            ' for kind GetDouble(21), except the SingletonHolder154 and BottomCurve10 arrows.
            SingletonHolder115.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))))))

            ' Same flag test and the same reduced set in the else case as in the previous branch.
            ' SingletonHolder138, SingletonHolder139 and SingletonHolder142 are written only when
            ' the test matches.
            If If(BottomFlagReader.Read(Me), 1, 0) = DataTables.GetInt(0) Then
                ' Because this branch can run for kind GetDouble(58), a bottom of that kind gets
                ' the BottomCurve08 set here even though the standalone block has already run for
                ' it.
                SingletonHolder136.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                DrawingAttributeSetter.SetText(SingletonHolder137.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure20.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder138.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(1))))))
                DrawingAttributeSetter.SetText(SingletonHolder139.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure21.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder140.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                SingletonHolder141.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))))))
                ' The full arm closes the BottomCurve08 chain at index GetInt(1), as in the kind
                ' GetDouble(21) branch.
                SingletonHolder142.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(1))))))
            Else
                ' The flag tested here is read by BottomFlagReader. It is not the
                ' ObjectFlagChecker value in this branch's own condition, so the two flags are
                ' separate inputs.
                SingletonHolder136.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                DrawingAttributeSetter.SetText(SingletonHolder137.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure20.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder140.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                ' With the reduced arm, SingletonHolder141 is the last BottomCurve08 line written,
                ' ending at index GetInt(4).
                SingletonHolder141.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))))))
            End If

            ' Kind GetDouble(1) gets the full BottomCurve09 set. Kind GetDouble(58) gets one arrow
            ' and two lines instead. For that kind SingletonHolder143, SingletonHolder144 and
            ' SingletonHolder149 are not assigned in this call.
            If BottomKinds.GetKind(Me) = DataTables.GetDouble(1) Then
                ' Kind GetDouble(1) gets the same BottomCurve09 set as kind GetDouble(21), in the
                ' same holders.
                SingletonHolder143.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))))))
                DrawingAttributeSetter.SetText(SingletonHolder144.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure22.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder145.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(1))))))
                DrawingAttributeSetter.SetText(SingletonHolder146.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure23.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder147.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))))))
                SingletonHolder148.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))))))
                ' SingletonHolder149 is written in this arm only.
                SingletonHolder149.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(1))))))
            ElseIf BottomKinds.GetKind(Me) = DataTables.GetDouble(58) Then
                ' This arrow runs from index GetInt(2) to GetInt(4), along the second outline
                ' line. It still writes SingletonHolder145 and takes its label from
                ' BottomMeasure23, which the full set uses for the GetInt(4)-to-GetInt(1) arrow.
                SingletonHolder145.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))))))
                ' SingletonHolder146 carries BottomMeasure23's value whichever arrow shape was
                ' built. Which segment that arrow spans depends on the kind.
                DrawingAttributeSetter.SetText(SingletonHolder146.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure23.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                ' The two lines kept for kind GetDouble(58), GetInt(0) to GetInt(2) and GetInt(2)
                ' to GetInt(4), include the segment that the single arrow above spans.
                SingletonHolder147.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))))))
                SingletonHolder148.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))))))
            End If

            ' The AngleReader10 mark appears only in the last two kind branches. Its origin is the
            ' start of BottomCurve10 and its direction comes from DefaultPlaneFactory. Its radius
            ' is the scale times DataTables.GetDouble(227), and its last argument is the scale
            ' times GetDouble(33). The angle goes in without negation.
            If AngleReader10.Read(Me) = DataTables.GetDouble(13) Then AngleWriter10.Write(Me, DataTables.GetDouble(16))
            ' Two arguments differ from the other marks: the radius factor is GetDouble(227) and
            ' the last factor is GetDouble(33). For a scale of 1.5 these become 1.5 ×
            ' GetDouble(227) and 1.5 × GetDouble(33).
            SingletonHolder159.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve10.Read(Me)), baseVec, DefaultPlaneFactory.Create(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(227), AngleReader10.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33)))
            If AngleReader10.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder160.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                ' SingletonHolder160 receives the AngleReader10 label. It is written only by this
                ' branch and the last one.
                DrawingAttributeSetter.SetText(SingletonHolder160.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader10.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' Angle marks AngleReader01 to AngleReader09 repeat those of the previous branch.
            If AngleReader01.Read(Me) = DataTables.GetDouble(13) Then AngleWriter01.Write(Me, DataTables.GetDouble(16))
            ' For kind GetDouble(58) this is the second pass over AngleWriter01 to AngleWriter08
            ' in one call. The second pass finds the value GetDouble(16) already in place and
            ' leaves it, unless GetDouble(16) itself equals GetDouble(13).
            SingletonHolder116.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader01.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader01.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder117.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder117.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader01.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            rotVec = NullVectorSource.GetValue()
            VectorMath.Rotate(rotVec, -AngleConverter.GetAngle(lastObj), NullVectorSource.GetValue())
            If AngleReader02.Read(Me) = DataTables.GetDouble(13) Then AngleWriter02.Write(Me, DataTables.GetDouble(16))
            ' The AngleReader02 mark takes the freshly reset rotVec here, as in the other blocks.
            SingletonHolder118.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve07.Read(Me)), baseVec, rotVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader02.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader02.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder119.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder119.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader02.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader03.Read(Me) = DataTables.GetDouble(13) Then AngleWriter03.Write(Me, DataTables.GetDouble(16))
            SingletonHolder120.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader03.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader03.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder121.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder121.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader03.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader04.Read(Me) = DataTables.GetDouble(13) Then AngleWriter04.Write(Me, DataTables.GetDouble(16))
            ' The InstanceScaleReader form of the last argument is kept for AngleReader04 in this
            ' branch too.
            SingletonHolder122.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader04.Read(Me), InstanceScaleReader.Read(lastObj) * DataTables.GetDouble(8)))
            If AngleReader04.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder123.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder123.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader04.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader05.Read(Me) = DataTables.GetDouble(13) Then AngleWriter05.Write(Me, DataTables.GetDouble(16))
            ' AngleReader05's mark is built unnegated at the anchor of BottomCurve05, matching the
            ' other blocks.
            SingletonHolder124.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader05.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader05.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder125.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder125.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader05.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader06.Read(Me) = DataTables.GetDouble(13) Then AngleWriter06.Write(Me, DataTables.GetDouble(16))
            SingletonHolder126.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve06.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader06.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader06.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder127.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder127.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader06.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader07.Read(Me) = DataTables.GetDouble(13) Then AngleWriter07.Write(Me, DataTables.GetDouble(16))
            SingletonHolder128.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader07.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader07.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder129.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder129.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader07.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader08.Read(Me) = DataTables.GetDouble(13) Then AngleWriter08.Write(Me, DataTables.GetDouble(16))
            ' AngleReader08's mark uses the InstanceScaleReader form here as well.
            SingletonHolder130.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader08.Read(Me), InstanceScaleReader.Read(lastObj) * DataTables.GetDouble(8)))
            If AngleReader08.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder131.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder131.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader08.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader09.Read(Me) = DataTables.GetDouble(13) Then AngleWriter09.Write(Me, DataTables.GetDouble(16))
            ' The standalone block never builds this mark. For kind GetDouble(13),
            ' SingletonHolder150 and SingletonHolder151 are not refreshed in the call.
            SingletonHolder150.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve08.Read(Me)), baseVec, VectorUnitizer.Unitize(DefaultPlaneFactory.Create()), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), AngleReader09.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16)))
            If AngleReader09.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder151.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder151.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader09.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' Here the annotation X is the InstancePointReader X with no shift. Z is the scale
            ' times DataTables.GetDouble(83), negated, the same factor that sets the control-point
            ' arrow offsets.
            p1 = New Point3d(PointXReader2.GetX(InstancePointReader.Read(lastObj)), DataTables.GetDouble(13), -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83))
            ' p0 again uses the unscaled GetDouble(21). With a scale of 2, p1 and p0 both sit at Z
            ' = −2 × GetDouble(83), the same value as each control-point arrow's fourth argument
            ' at that scale.
            p0 = New Point3d(PointXReader2.GetX(p1) + DataTables.GetDouble(21), PointYReader2.GetY(p1), CoordinateZ.GetZ(p1))
            p2 = MidpointCalculator.Compute(p1, CurveFactory2.Create(p1, p0))
            ' SingletonHolder161 and SingletonHolder163 are written by this branch and the last
            ' one. The kind GetDouble(21) branch uses SingletonHolder152 instead.
            SingletonHolder161.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, p0, p1, p2))
            ' This annotation label keeps the StringTable-first order of the three leading
            ' annotations: entry 80048, then the rounded BottomMeasure25.
            DrawingAttributeSetter.SetText(SingletonHolder162.Fetch(Me), TextFormatter3.Join(StringTable.GetString(80048), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure25.Read(Me), DataTables.GetInt(2)))))

            ' X comes from the start point of InstanceCurveReader's curve on lastObj. Y and Z are
            ' the same as the annotation above, so the two annotations sit on one line.
            p1 = New Point3d(PointXReader2.GetX(PointReader.GetPoint(InstanceCurveReader.Read(lastObj))), DataTables.GetDouble(13), -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83))
            p0 = New Point3d(PointXReader2.GetX(p1) + DataTables.GetDouble(21), PointYReader2.GetY(p1), CoordinateZ.GetZ(p1))
            p2 = MidpointCalculator.Compute(p1, CurveFactory2.Create(p1, p0))
            SingletonHolder163.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, p0, p1, p2))
            ' BottomMeasure26 pairs with entry 80107. This is the last text set in this branch.
            DrawingAttributeSetter.SetText(SingletonHolder164.Fetch(Me), TextFormatter3.Join(StringTable.GetString(80107), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure26.Read(Me), DataTables.GetInt(2)))))

        ElseIf BottomKinds.GetKind(Me) = DataTables.GetDouble(1) Or BottomKinds.GetKind(Me) = DataTables.GetDouble(58) And ObjectFlagChecker.Check(Me) Then

            ' Kind GetDouble(1) never gets here, because the branch above takes it whatever the
            ' flag. This branch runs only for kind GetDouble(58) when the flag's 1/0 value
            ' differed from DataTables.GetInt(0) and ObjectFlagChecker.Check(Me) is True. Besides
            ' the set of the previous branch it adds the BottomCurve11 arrows and the
            ' AngleReader11 mark.
            ptA = CurveParameterPoint.PointAt(BottomCurve01.Read(Me), CurveLengthCalculator.GetLength(BottomCurve01.Read(Me)) / DataTables.GetDouble(1))
            ptB = CurveParameterPoint.PointAt(SingletonHolder075.Fetch(Me), CurveLengthCalculator.GetLength(SingletonHolder075.Fetch(Me)) / DataTables.GetDouble(1))
            ' SingletonHolder076 is rebuilt here with the same unscaled offset. For kind
            ' GetDouble(58) this is its second write in the call.
            SingletonHolder076.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, DataTables.GetDouble(13), CurveFactory2.Create(ptA, ptB)))
            DrawingAttributeSetter.SetText(SingletonHolder077.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure04.Read(lastObj), DataTables.GetInt(2))))

            ptA = PointReader.GetPoint(BottomCurve02.Read(Me))
            ptB = PointReader.GetPoint(BottomCurve03.Read(Me))
            SingletonHolder078.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), CurveFactory2.Create(ptA, ptB)))
            ' Labels in this branch come from the same BottomMeasure entries as in the previous
            ' one, apart from the BottomCurve11 pair.
            DrawingAttributeSetter.SetText(SingletonHolder079.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure05.Read(Me), DataTables.GetInt(2))))

            ptA = New Point3d(PointXReader2.GetX(PointReader.GetPoint(CurveOwnerLookup.Find(lastObj))), PointYReader2.GetY(PointReader.GetPoint(BottomCurve02.Read(Me))), CoordinateZ.GetZ(PointReader.GetPoint(BottomCurve02.Read(Me))))
            ptB = PointReader.GetPoint(BottomCurve02.Read(Me))
            SingletonHolder080.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), CurveFactory2.Create(ptA, ptB)))
            ' The arrows before the BottomCurve11 pair match the other branches in order and
            ' arguments.
            DrawingAttributeSetter.SetText(SingletonHolder081.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure06.Read(Me), DataTables.GetInt(2))))

            ' Two arrows join the same start and anchor points of BottomCurve11, one along
            ' baseVec2 and one along baseVec3. They write separate holders and separate labels,
            ' from BottomMeasure27 and BottomMeasure28. These are the only uses of baseVec2 and
            ' baseVec3.
            ptA = PointReader.GetPoint(BottomCurve11.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve11.Read(Me))
            ' The fifth argument is baseVec2, the PlaneAxisGetter vector of basePlane, instead of
            ' a segment or a default vector. A different basePlane from ViewNameReader turns this
            ' arrow with it.
            SingletonHolder165.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), baseVec2))
            ' BottomMeasure27 and BottomMeasure28 are the only BottomMeasure entries that no other
            ' part of this method reads.
            DrawingAttributeSetter.SetText(SingletonHolder166.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure27.Read(Me), DataTables.GetInt(2))))

            ptA = PointReader.GetPoint(BottomCurve11.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve11.Read(Me))
            ' baseVec3 comes from NormalCalc. The two BottomCurve11 arrows therefore differ only
            ' in which basePlane-derived vector they take and in their holders.
            SingletonHolder167.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), baseVec3))
            DrawingAttributeSetter.SetText(SingletonHolder168.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure28.Read(Me), DataTables.GetInt(2))))

            ' The BottomCurve11 arrows sit between the X-only arrow and the anchor arrow, so ptA
            ' and ptB are overwritten here before the anchor arrow uses them.
            ptA = AnchorPointReader.GetPoint(BottomCurve02.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve03.Read(Me))
            rotVec = DefaultPlaneFactory.Create()
            VectorMath.Rotate(rotVec, CurveLengthProvider.GetValue(lastObj), UnitVectorProvider.GetValue())
            VectorMath.Rotate(rotVec, -AngleConverter.GetAngle(lastObj), NullVectorSource.GetValue())
            SingletonHolder082.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), rotVec))
            ' BottomMeasure07 labels the anchor arrow here as well.
            DrawingAttributeSetter.SetText(SingletonHolder083.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure07.Read(Me), DataTables.GetInt(2))))

            ptA = PointReader.GetPoint(BottomCurve03.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve04.Read(Me))
            SingletonHolder084.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(15), VectorBuilder.Create(VectorFromPointFactory.Create(ptA), VectorFromPointFactory.Create(ptB))))
            DrawingAttributeSetter.SetText(SingletonHolder085.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure08.Read(Me), DataTables.GetInt(2))))

            ptA = PointReader.GetPoint(BottomCurve02.Read(Me))
            ptB = AnchorPointReader.GetPoint(BottomCurve05.Read(Me))
            SingletonHolder086.Assign(Me, ArrowGeometryFactory.Create(ptA, ptB, baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(15), VectorBuilder.Create(VectorFromPointFactory.Create(ptA), VectorFromPointFactory.Create(ptB))))
            DrawingAttributeSetter.SetText(SingletonHolder087.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure09.Read(Me), DataTables.GetInt(2))))

            SingletonHolder132.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(BottomCurve08.Read(Me)), AnchorPointReader.GetPoint(BottomCurve08.Read(Me)), baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), DefaultPlaneFactory.Create()))
            DrawingAttributeSetter.SetText(SingletonHolder133.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure18.Read(Me), DataTables.GetInt(2))))
            SingletonHolder134.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetPoint(BottomCurve08.Read(Me)), PointReader.GetPoint(BottomCurve08.Read(Me)), baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), NullVectorSource.GetValue()))
            DrawingAttributeSetter.SetText(SingletonHolder135.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure19.Read(Me), DataTables.GetInt(2))))
            ' SingletonHolder154's curve is needed in this branch too. It is read here but never
            ' assigned in this method.
            SingletonHolder155.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(SingletonHolder154.Fetch(Me)), AnchorPointReader.GetPoint(SingletonHolder154.Fetch(Me)), baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), DefaultPlaneFactory.Create()))
            DrawingAttributeSetter.SetText(SingletonHolder156.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure25.Read(Me), DataTables.GetInt(2))))
            ' The BottomCurve10 arrow repeats the previous branch's arguments.
            SingletonHolder157.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(BottomCurve10.Read(Me)), AnchorPointReader.GetPoint(BottomCurve10.Read(Me)), baseVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), NullVectorSource.GetValue()))
            DrawingAttributeSetter.SetText(SingletonHolder158.Fetch(Me), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure26.Read(Me), DataTables.GetInt(2))))

            ' The control-point arrows and lines repeat those of the other kinds. The flag test
            ' and the BottomCurve09 test below follow the same rules as in the previous branch.
            SingletonHolder088.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))))))
            DrawingAttributeSetter.SetText(SingletonHolder089.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure10.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder090.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))))))
            DrawingAttributeSetter.SetText(SingletonHolder091.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure11.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder092.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder093.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))))))
            SingletonHolder094.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve05.Read(Me)), DataTables.GetInt(1))))))

            SingletonHolder095.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))))))
            DrawingAttributeSetter.SetText(SingletonHolder096.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure12.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder097.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))))))
            DrawingAttributeSetter.SetText(SingletonHolder098.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure13.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder099.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder1002.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))))))
            ' SingletonHolder101 closes the BottomCurve06 chain in this branch as in the others.
            SingletonHolder101.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve06.Read(Me)), DataTables.GetInt(1))))))

            SingletonHolder102.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))))))
            DrawingAttributeSetter.SetText(SingletonHolder103.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure14.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder104.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SingletonHolder105.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure15.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder106.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder107.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))))))
            SingletonHolder108.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve04.Read(Me)), DataTables.GetInt(1))))))

            SingletonHolder109.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))))))
            DrawingAttributeSetter.SetText(SingletonHolder110.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure16.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder111.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.SetText(SingletonHolder112.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure17.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
            SingletonHolder113.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))))))
            SingletonHolder114.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))))))
            SingletonHolder115.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve07.Read(Me)), DataTables.GetInt(1))))))

            ' ObjectFlagChecker was True for this branch to run. BottomFlagReader is a separate
            ' read, so the branch condition does not decide between the full and the reduced
            ' BottomCurve08 set.
            If If(BottomFlagReader.Read(Me), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder136.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                DrawingAttributeSetter.SetText(SingletonHolder137.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure20.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder138.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(1))))))
                DrawingAttributeSetter.SetText(SingletonHolder139.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure21.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder140.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                SingletonHolder141.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))))))
                ' SingletonHolder142 is written only when this test matches, as in the earlier
                ' branches.
                SingletonHolder142.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(1))))))
            Else
                SingletonHolder136.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                DrawingAttributeSetter.SetText(SingletonHolder137.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure20.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder140.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))))))
                SingletonHolder141.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve08.Read(Me)), DataTables.GetInt(4))))))
            End If

            ' Both arms write SingletonHolder145 to SingletonHolder148. Only the If arm writes
            ' SingletonHolder143, SingletonHolder144 and SingletonHolder149.
            If BottomKinds.GetKind(Me) = DataTables.GetDouble(1) Then
                SingletonHolder143.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))))))
                DrawingAttributeSetter.SetText(SingletonHolder144.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure22.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder145.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(1))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(1))))))
                DrawingAttributeSetter.SetText(SingletonHolder146.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure23.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder147.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))))))
                SingletonHolder148.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))))))
                SingletonHolder149.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(1))))))
            Else
                ' This Else has no kind test of its own, unlike the previous branch. Any kind that
                ' reaches it gets the single arrow from GetInt(2) to GetInt(4).
                SingletonHolder145.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))), baseVec, -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))))))
                DrawingAttributeSetter.SetText(SingletonHolder146.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure23.Read(Me), DataTables.GetInt(2))), StringTable.GetString(80283)))
                SingletonHolder147.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))))))
                SingletonHolder148.Assign(Me, CurveConverter2.Create(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BottomCurve09.Read(Me)), DataTables.GetInt(4))))))
            End If

            ' The AngleReader10 mark is built as in the previous branch.
            If AngleReader10.Read(Me) = DataTables.GetDouble(13) Then AngleWriter10.Write(Me, DataTables.GetDouble(16))
            ' This repeats the previous branch's AngleReader10 mark. SingletonHolder159 is written
            ' only by these two branches.
            SingletonHolder159.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve10.Read(Me)), baseVec, DefaultPlaneFactory.Create(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(227), AngleReader10.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33)))
            If AngleReader10.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder160.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder160.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader10.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' Angle marks AngleReader01 to AngleReader09 repeat the previous branch.
            If AngleReader01.Read(Me) = DataTables.GetDouble(13) Then AngleWriter01.Write(Me, DataTables.GetDouble(16))
            ' For kind GetDouble(58) this is the second pass over the shared angle marks in one
            ' call, after the standalone block. The marks and labels built here are the ones left
            ' in the holders.
            SingletonHolder116.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader01.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader01.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder117.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder117.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader01.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            rotVec = NullVectorSource.GetValue()
            VectorMath.Rotate(rotVec, -AngleConverter.GetAngle(lastObj), NullVectorSource.GetValue())
            If AngleReader02.Read(Me) = DataTables.GetDouble(13) Then AngleWriter02.Write(Me, DataTables.GetDouble(16))
            ' The AngleReader02 mark uses the rotVec reset just above, as in every other block.
            SingletonHolder118.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve07.Read(Me)), baseVec, rotVec, SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader02.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader02.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder119.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder119.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader02.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader03.Read(Me) = DataTables.GetDouble(13) Then AngleWriter03.Write(Me, DataTables.GetDouble(16))
            SingletonHolder120.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader03.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader03.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder121.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder121.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader03.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader04.Read(Me) = DataTables.GetDouble(13) Then AngleWriter04.Write(Me, DataTables.GetDouble(16))
            ' The AngleReader04 mark keeps the InstanceScaleReader form.
            SingletonHolder122.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve04.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), -AngleReader04.Read(Me), InstanceScaleReader.Read(lastObj) * DataTables.GetDouble(8)))
            If AngleReader04.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder123.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder123.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader04.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader05.Read(Me) = DataTables.GetDouble(13) Then AngleWriter05.Write(Me, DataTables.GetDouble(16))
            SingletonHolder124.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader05.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader05.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder125.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder125.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader05.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader06.Read(Me) = DataTables.GetDouble(13) Then AngleWriter06.Write(Me, DataTables.GetDouble(16))
            SingletonHolder126.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(BottomCurve06.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader06.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader06.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder127.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder127.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader06.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader07.Read(Me) = DataTables.GetDouble(13) Then AngleWriter07.Write(Me, DataTables.GetDouble(16))
            SingletonHolder128.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader07.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(10)))
            If AngleReader07.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder129.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder129.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader07.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader08.Read(Me) = DataTables.GetDouble(13) Then AngleWriter08.Write(Me, DataTables.GetDouble(16))
            ' The AngleReader08 mark keeps the InstanceScaleReader form.
            SingletonHolder130.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve05.Read(Me)), baseVec, NullVectorSource.GetValue(), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16), AngleReader08.Read(Me), InstanceScaleReader.Read(lastObj) * DataTables.GetDouble(8)))
            If AngleReader08.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder131.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder131.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader08.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            If AngleReader09.Read(Me) = DataTables.GetDouble(13) Then AngleWriter09.Write(Me, DataTables.GetDouble(16))
            ' The AngleReader09 mark matches the previous branch. AngleReader11 below is the only
            ' mark that is new here.
            SingletonHolder150.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve08.Read(Me)), baseVec, VectorUnitizer.Unitize(DefaultPlaneFactory.Create()), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), AngleReader09.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16)))
            If AngleReader09.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder151.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                DrawingAttributeSetter.SetText(SingletonHolder151.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader09.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' The AngleReader11 mark exists only in this branch. It has the same origin style,
            ' unitized direction and GetDouble(33)/GetDouble(16) arguments as the AngleReader09
            ' mark, but on BottomCurve11 and with the angle negated.
            If AngleReader11.Read(Me) = DataTables.GetDouble(13) Then AngleWriter11.Write(Me, DataTables.GetDouble(16))
            ' A stored AngleReader11 of 0.4 goes into the mark as −0.4, while its label is
            ' computed from 0.4. This is the same sign split as for the first four marks.
            SingletonHolder169.Assign(Me, DimensionFactory.Create(PointReader.GetPoint(BottomCurve11.Read(Me)), baseVec, VectorUnitizer.Unitize(DefaultPlaneFactory.Create()), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(33), -AngleReader11.Read(Me), SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(16)))
            ' AngleWriter11 is written only in this branch, so its replacement of GetDouble(13)
            ' happens only in calls that reach here.
            If AngleReader11.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SingletonHolder170.Fetch(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(80281)))
            Else
                ' SingletonHolder170 is written only in this branch.
                DrawingAttributeSetter.SetText(SingletonHolder170.Fetch(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleReader11.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(80281)))
            End If

            ' These two annotations match those at the end of the previous branch and write the
            ' same holders, SingletonHolder161 to SingletonHolder164.
            p1 = New Point3d(PointXReader2.GetX(InstancePointReader.Read(lastObj)), DataTables.GetDouble(13), -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83))
            p0 = New Point3d(PointXReader2.GetX(p1) + DataTables.GetDouble(21), PointYReader2.GetY(p1), CoordinateZ.GetZ(p1))
            p2 = MidpointCalculator.Compute(p1, CurveFactory2.Create(p1, p0))
            ' SingletonHolder161 gets an annotation anchored at the InstancePointReader X, as in
            ' the previous branch. A bottom never gets both branches' versions in one call,
            ' because only one arm of the ElseIf chain runs.
            SingletonHolder161.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, p0, p1, p2))
            DrawingAttributeSetter.SetText(SingletonHolder162.Fetch(Me), TextFormatter3.Join(StringTable.GetString(80048), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure25.Read(Me), DataTables.GetInt(2)))))

            p1 = New Point3d(PointXReader2.GetX(PointReader.GetPoint(InstanceCurveReader.Read(lastObj))), DataTables.GetDouble(13), -SingletonHolder468.GetScale(lastObj) * DataTables.GetDouble(83))
            p0 = New Point3d(PointXReader2.GetX(p1) + DataTables.GetDouble(21), PointYReader2.GetY(p1), CoordinateZ.GetZ(p1))
            p2 = MidpointCalculator.Compute(p1, CurveFactory2.Create(p1, p0))
            SingletonHolder163.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, p0, p1, p2))
            ' This is the last label the method sets. No holder is written after it.
            DrawingAttributeSetter.SetText(SingletonHolder164.Fetch(Me), TextFormatter3.Join(StringTable.GetString(80107), NumberFormatter.Format(SingletonHolder464.Round(BottomMeasure26.Read(Me), DataTables.GetInt(2)))))

        End If

        ' rtn becomes True whether or not any kind branch matched. A kind equal to none of the
        ' DataTables codes still returns True, after building only the three leading annotations.
        rtn = True
        ' rtn holds True on every path that reaches this return.
        Return rtn

    End Function
#End Region

End Class
