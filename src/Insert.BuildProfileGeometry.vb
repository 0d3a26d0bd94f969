' Builds annotation geometry for a profile on an Insert: each method sets a working plane, may
' store a brep joined on that plane, then intersects the curve of the Last object with the plane
' to get two points, LPklA and LPklB. Those points, the base curve's end points and its control
' points become arrows, straight edge lines and dimensions, and each is handed to a Setter on Me.
' Each text call comes right after the Setter call for the same item and reaches that item through
' the matching Getter, so that order must be kept. BuildProfileGeometry works on the primary
' plane, base curve and setters. BuildAlternateProfileGeometry repeats the pattern on the
' alternate plane and base curve, adds a depth arrow, and chooses between two lip layouts with
' ProfileModeFlag. Both read the Last object through SingletonHolder456 from the
' SingletonHolder455 instance, and its scale from SingletonHolder468 sizes almost every offset.
Partial Public Class Insert

    ''' <summary>
    ''' Runs top to bottom with no early exit: the brep step, then the centre, lower and upper
    ''' arrows, two lip chains, and last the left and right fiber dimensions. The doc argument is
    ''' not read in the shown body, so all input comes from the helper sources on Me and the shared
    ''' singleton.
    ''' </summary>
    Friend Function BuildProfileGeometry(ByVal doc As Rhino.RhinoDoc) As Boolean
        '=Aturan Plan='
        Dim Ins_Plan As New Rhino.Geometry.Plane(ContextProvider.GetPlane(Me))
        ' The X axis is passed to every arrow and dimension below. The Z axis is the direction for
        ' the centre, lower and upper arrows. The Y axis is used only for the two fiber
        ' dimensions.
        Dim Ins_AxisX As Rhino.Geometry.Vector3d = FrameVectorCalc.GetXAxis(Ins_Plan)
        Dim Ins_AxisY As Rhino.Geometry.Vector3d = PlaneAxisGetter.GetYAxis(Ins_Plan)
        Dim Ins_AxisZ As Rhino.Geometry.Vector3d = NormalCalc.GetZAxis(Ins_Plan)
        ' LastPerekat1 is captured once and reused for the intersection curve and for every scale
        ' factor below, so all offsets in this call come from the same Last value.
        Dim LastPerekat1 As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
        ' The brep step runs only when FlagEvaluator returns True for the picked layer item and
        ' two Boolean flags, made by testing table entries 2 and 0 against zero. When it returns
        ' False, nothing is stored through ProfilePlaneSetter, but the annotation work below still
        ' runs.
        If FlagEvaluator.Evaluate(BrepSelector.Pick(SingletonHolder476.GetLayer(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' ConditionCheck picks the source brep: the insert's own brep from BrepLookup when
            ' True, or the parent's brep from ParentBrepLookup when False.
            If ConditionCheck.Check(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) Then
                If BrepLookup.GetBrep(Me) IsNot Nothing Then
                    ' VB array bounds are inclusive, so New Brep(n - 1) {} holds n slots; for
                    ' example, a value of 3 gives slots 0 to 2. Only the slot at entry 0 is filled
                    ' and the rest stay Nothing, so entry 0 must be below entry 2 or the
                    ' assignment throws IndexOutOfRangeException.
                    Dim designBreps As Rhino.Geometry.Brep() = New Rhino.Geometry.Brep(DataTables.GetInt(2) - 1) {}
                    designBreps(DataTables.GetInt(0)) = BrepLookup.GetBrep(Me)
                    ' The single brep is joined in relation to the plane, and the result is stored
                    ' for this insert.
                    ProfilePlaneSetter.Apply(Me, BrepJoiner2.Join(designBreps, Ins_Plan))
                Else
                    ' With no brep to join, an empty brep from EmptyBrepSource is stored, so this
                    ' branch still writes a value.
                    ProfilePlaneSetter.Apply(Me, EmptyBrepSource.Create())
                End If
            Else
                ' Here too, the brep that is joined decides whether to join or to store an empty brep.
                If ParentBrepLookup.GetBrep(Me) IsNot Nothing Then
                    Dim parentBreps As Rhino.Geometry.Brep() = New Rhino.Geometry.Brep(DataTables.GetInt(2) - 1) {}
                    parentBreps(DataTables.GetInt(0)) = ParentBrepLookup.GetBrep(Me)
                    ProfilePlaneSetter.Apply(Me, BrepJoiner2.Join(parentBreps, Ins_Plan))
                Else
                    ProfilePlaneSetter.Apply(Me, EmptyBrepSource.Create())
                End If
            End If
        End If
        '=Selesai Aturan Plan='
        Dim IsiCurveZ As Rhino.Geometry.Intersect.CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.GetCurve(LastPerekat1), Ins_Plan, DataTables.GetDouble(16))
        ' IsiCurveZ, just above, holds the crossings of the Last curve with the plane at the
        ' tolerance in entry 16. The code below reads the items at entries 0 and 2 without
        ' checking the count, so the curve must cross the plane at least that many times.
        Dim LPklA, LPklB As Rhino.Geometry.Point3d
        Dim NurbsLPklSegement As Rhino.Geometry.NurbsCurve
        Dim IntersectPonB As Rhino.Geometry.Point3d
        Dim SegmentParam As Double
        Dim PointOnSegment As Rhino.Geometry.Point3d
        ' The crossing with the larger Y becomes LPklA. For example, Y values of 40 and 10 send
        ' the first item to A. Equal Y values take the Else branch, so the second item becomes A.
        If PointYReader2.GetY(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(0)))) > PointYReader2.GetY(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(2)))) Then
            LPklA = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(0)))
            LPklB = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(2)))
        Else
            LPklA = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(2)))
            LPklB = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(0)))
        End If
        ' Both points get the same plane-normal vector scaled by ProfileSource.GetValue(Me), so A
        ' and B are shifted alike and keep the order chosen above.
        LPklA = PointProjector.Project(VectorScaler3.Scale(ProfileSource.GetValue(Me), NormalCalc.GetZAxis(Ins_Plan)), LPklA)
        LPklB = PointProjector.Project(VectorScaler3.Scale(ProfileSource.GetValue(Me), NormalCalc.GetZAxis(Ins_Plan)), LPklB)
        Dim LPklSegement As New Rhino.Geometry.Line(LPklA, LPklB)
        ' The A-to-B line is turned into a NURBS curve, so the parameter lookup and the point
        ' evaluation below work on a curve object.
        NurbsLPklSegement = CurveConverter2.ToNurbsCurve(LPklSegement)
        ' The centre anchor IntersectPonB is the first crossing (item at entry 0) of the sweep
        ' curve with the base curve, found with the two tolerances in entries 21 and 14.
        IntersectPonB = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(SweepSource.GetCurve(Me), BaseCurveSource.GetCurve(Me), DataTables.GetDouble(21), DataTables.GetDouble(14)), DataTables.GetInt(0)))
        ' SegmentParam receives the segment parameter for IntersectPonB. PointAt then turns that
        ' parameter back into a point on the A–B segment, where the centre arrow starts.
        CurveParameterFinder.FindParameter(NurbsLPklSegement, IntersectPonB, SegmentParam)
        PointOnSegment = CurvePointEvaluator.PointAt(NurbsLPklSegement, SegmentParam)
        ' The centre arrow runs from the segment point to IntersectPonB with the fixed offset in
        ' entry 13 (not scaled like the others) and the plane's Z axis as its direction.
        CenterArrowSetter.Apply(Me, ArrowGeometryFactory.Create(PointOnSegment, IntersectPonB, Ins_AxisX, DataTables.GetDouble(13), Ins_AxisZ))
        ' The label is the CenterLengthSource value passed to SingletonHolder464.Round with entry
        ' 2 as its second argument and then to NumberFormatter. Every length label in both methods
        ' uses this same rounding argument.
        DrawingAttributeSetter.SetText(CenterArrowGetter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(CenterLengthSource.GetValue(Me), DataTables.GetInt(2))))
        ' The lower arrow joins the base curve's start to LPklA, and the upper arrow joins its end
        ' to LPklB. Both offsets are the Last scale times entry 263, with the sign negated for the
        ' upper one.
        LowerArrowSetter.Apply(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetStart(BaseCurveSource.GetCurve(Me)), LPklA, Ins_AxisX, SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(263), Ins_AxisZ))
        DrawingAttributeSetter.SetText(LowerArrowGetter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(LowerLengthSource.GetValue(Me), DataTables.GetInt(2))))
        ' Only the sign of the offset differs from the lower arrow. If the offset rule changes,
        ' both lines must keep the same magnitude so the pair stays matched.
        UpperArrowSetter.Apply(Me, ArrowGeometryFactory.Create(PointReader.GetEnd(BaseCurveSource.GetCurve(Me)), LPklB, Ins_AxisX, -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(263), Ins_AxisZ))
        DrawingAttributeSetter.SetText(UpperArrowGetter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(UpperLengthSource.GetValue(Me), DataTables.GetInt(2))))

        'Front
        LipFront1Setter.Apply(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
            Ins_AxisX,
            -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
        ' The Front arrow set just above spans base-curve control points at entries 1 and 5. Its
        ' offset is the negated Last scale times entry 10, and its direction is built from the
        ' same two points. The label is the rounded LipFront1 length with string 94941 appended.
        DrawingAttributeSetter.SetText(LipFront1Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LipFront1LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94941)))
        'Ends
        LipEnd1Setter.Apply(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
            Ins_AxisX,
            -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))
        ' The Ends arrow uses the same offset and direction rule on control points at entries 6
        ' and 7. Front1, Ends1, Front2 and Ends2 all share the negated entry-10 offset, so
        ' changing that constant moves all four together.
        DrawingAttributeSetter.SetText(LipEnd1Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LipEnd1LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94941)))
        'Sisi Lip
        LipEdge1Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
        ' Edge lines are straight lines between control points, converted to NURBS. LipEdge1 runs
        ' from 1 to 5, this one from 5 to 6 and the next from 6 to 7. The chain's first link
        ' matches the Front arrow and its last link matches the Ends arrow.
        LipEdge2Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))))))
        ' Control points are fetched by index each time from ControlPointSelector's list, so the
        ' base curve must have more control points than the largest entry used here, entry 7.
        LipEdge3Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))

        'Front
        LipFront2Setter.Apply(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            Ins_AxisX,
            -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))
        ' The second lip reuses control point 1: Front2 spans 4 to 1, so both lips meet at the
        ' point where the first lip starts. The same string 94941 is appended to the label.
        DrawingAttributeSetter.SetText(LipFront2Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LipFront2LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94941)))
        'Ends
        LipEnd2Setter.Apply(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            Ins_AxisX,
            -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))
        ' Ends2 spans the control points at entries 0 and 2 and keeps the shared offset and label
        ' suffix.
        DrawingAttributeSetter.SetText(LipEnd2Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(LipEnd2LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94941)))
        'Sisi Lip
        LipEdge4Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))
        ' The second edge chain runs from 0 to 2, 2 to 4 and 4 to 1, ending at the shared point 1.
        ' LipEdge4 matches the Ends2 arrow and LipEdge6 matches Front2.
        LipEdge5Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(4))))))
        LipEdge6Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(BaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))

        '=Lampir FIBER Perekat 1 LEFT='
        If FiberLeftSizeSource.GetValue(Me) = DataTables.GetDouble(13) Then FiberLeftSizeSetter.Apply(Me, DataTables.GetDouble(16))
        ' The line just above has stored entry 16 in place of a left size equal to entry 13, so
        ' the dimension and the text test below see the replacement. The dimension starts at the
        ' base curve's start, uses the X and Y axes, and is offset by the scale times entry 16.
        ' Its length is the stored size, and its last argument is the scale divided by entry 23.
        FiberLeftDimSetter.Apply(Me, DimensionFactory.Create(AnchorPointReader.GetStart(BaseCurveSource.GetCurve(Me)), Ins_AxisX, Ins_AxisY, SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(16), FiberLeftSizeSource.GetValue(Me), SingletonHolder468.GetScale(LastPerekat1) / DataTables.GetDouble(23)))
        ' A size equal to entry 16, including a size just replaced from entry 13, is labelled with
        ' the integer form of entry 0. Any other size is labelled as size times entry 32 divided
        ' by entry 31, rounded. Both labels end with string 94755. The comparison is exact Double
        ' equality.
        If FiberLeftSizeSource.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(FiberLeftDimGetter.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(94755)))
        Else
            DrawingAttributeSetter.SetText(FiberLeftDimGetter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(FiberLeftSizeSource.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(94755)))
        End If
        '=Lampir FIBER Perekat 1 RIGHT='
        If FiberRightSizeSource.GetValue(Me) = DataTables.GetDouble(13) Then FiberRightSizeSetter.Apply(Me, DataTables.GetDouble(16))
        ' The right dimension starts at the base curve's end, uses a unitized Y axis (the left
        ' side passes Y as it is), and takes the negated size as its length.
        FiberRightDimSetter.Apply(Me, DimensionFactory.Create(PointReader.GetEnd(BaseCurveSource.GetCurve(Me)), Ins_AxisX, VectorUnitizer.Apply(Ins_AxisY), SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(16), -FiberRightSizeSource.GetValue(Me), SingletonHolder468.GetScale(LastPerekat1) / DataTables.GetDouble(23)))
        ' The label uses the stored positive size, so the sign flip above affects only the
        ' geometry, not the text.
        If FiberRightSizeSource.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(FiberRightDimGetter.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(94755)))
        Else
            DrawingAttributeSetter.SetText(FiberRightDimGetter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(FiberRightSizeSource.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(94755)))
        End If
    End Function

    ''' <summary>
    ''' Follows the same steps as BuildProfileGeometry, but reads AlternatePlaneSource and
    ''' AlternateBaseCurveSource and writes through the Alt setters. It also adds a depth arrow and
    ''' chooses one of two first-lip layouts. Labels here end with strings 94722 and 94720 instead
    ''' of the primary strings.
    ''' </summary>
    Friend Function BuildAlternateProfileGeometry(ByVal doc As Rhino.RhinoDoc) As Boolean
        '=Aturan Plan='
        Dim Ins_Plan As New Rhino.Geometry.Plane(AlternatePlaneSource.GetPlane(Me))
        ' All axes come from the alternate plane, so every arrow and dimension in this method lies
        ' in that plane.
        Dim Ins_AxisX As Rhino.Geometry.Vector3d = FrameVectorCalc.GetXAxis(Ins_Plan)
        Dim Ins_AxisY As Rhino.Geometry.Vector3d = PlaneAxisGetter.GetYAxis(Ins_Plan)
        Dim Ins_AxisZ As Rhino.Geometry.Vector3d = NormalCalc.GetZAxis(Ins_Plan)
        Dim LastPerekat1 As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
        ' The gate and branch structure match the primary method, but the joined or empty brep is
        ' stored through AlternatePlaneSetter.
        If FlagEvaluator.Evaluate(BrepSelector.Pick(SingletonHolder476.GetLayer(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            If ConditionCheck.Check(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) Then
                If BrepLookup.GetBrep(Me) IsNot Nothing Then
                    ' The same sizing rule applies: entry 2 sets the array length, and entry 0 is
                    ' the only slot filled.
                    Dim designBreps As Rhino.Geometry.Brep() = New Rhino.Geometry.Brep(DataTables.GetInt(2) - 1) {}
                    designBreps(DataTables.GetInt(0)) = BrepLookup.GetBrep(Me)
                    AlternatePlaneSetter.Apply(Me, BrepJoiner2.Join(designBreps, Ins_Plan))
                Else
                    AlternatePlaneSetter.Apply(Me, EmptyBrepSource.Create())
                End If
            Else
                ' Parent breps are joined on the alternate plane in this branch.
                If ParentBrepLookup.GetBrep(Me) IsNot Nothing Then
                    Dim parentBreps As Rhino.Geometry.Brep() = New Rhino.Geometry.Brep(DataTables.GetInt(2) - 1) {}
                    parentBreps(DataTables.GetInt(0)) = ParentBrepLookup.GetBrep(Me)
                    AlternatePlaneSetter.Apply(Me, BrepJoiner2.Join(parentBreps, Ins_Plan))
                Else
                    AlternatePlaneSetter.Apply(Me, EmptyBrepSource.Create())
                End If
            End If
        End If
        '=Selesai Aturan Plan='
        Dim IsiCurveZ As Rhino.Geometry.Intersect.CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.GetCurve(LastPerekat1), Ins_Plan, DataTables.GetDouble(16))
        ' Crossings of the Last curve with the alternate plane are read the same way as in the
        ' primary method, so items at entries 0 and 2 must both exist.
        Dim LPklA, LPklB As Rhino.Geometry.Point3d
        Dim NurbsLPklSegement As Rhino.Geometry.NurbsCurve
        Dim IntersectPonB As Rhino.Geometry.Point3d
        Dim SegmentParam As Double
        Dim PointOnSegment, DepthPoint As Rhino.Geometry.Point3d
        ' On equal Y values the second crossing becomes LPklA, as in the primary method.
        If PointYReader2.GetY(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(0)))) > PointYReader2.GetY(IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(2)))) Then
            LPklA = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(0)))
            LPklB = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(2)))
        Else
            LPklA = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(2)))
            LPklB = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(IsiCurveZ, DataTables.GetInt(0)))
        End If
        LPklA = PointProjector.Project(VectorScaler3.Scale(ProfileSource.GetValue(Me), NormalCalc.GetZAxis(Ins_Plan)), LPklA)
        LPklB = PointProjector.Project(VectorScaler3.Scale(ProfileSource.GetValue(Me), NormalCalc.GetZAxis(Ins_Plan)), LPklB)
        Dim LPklSegement As New Rhino.Geometry.Line(LPklA, LPklB)
        NurbsLPklSegement = CurveConverter2.ToNurbsCurve(LPklSegement)
        ' The centre anchor is the first crossing of the sweep curve with the alternate base
        ' curve, not with the primary one.
        IntersectPonB = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(SweepSource.GetCurve(Me), AlternateBaseCurveSource.GetCurve(Me), DataTables.GetDouble(21), DataTables.GetDouble(14)), DataTables.GetInt(0)))
        CurveParameterFinder.FindParameter(NurbsLPklSegement, IntersectPonB, SegmentParam)
        PointOnSegment = CurvePointEvaluator.PointAt(NurbsLPklSegement, SegmentParam)
        ' The centre arrow has the same fixed entry-13 offset and Z direction as the primary
        ' version.
        AltCenterArrowSetter.Apply(Me, ArrowGeometryFactory.Create(PointOnSegment, IntersectPonB, Ins_AxisX, DataTables.GetDouble(13), Ins_AxisZ))
        DrawingAttributeSetter.SetText(AltCenterArrowGetter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(AltCenterLengthSource.GetValue(Me), DataTables.GetInt(2))))
        ' The lower and upper arrows attach to the alternate base curve's start and end, with the
        ' same opposite-signed entry-263 offsets.
        AltLowerArrowSetter.Apply(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetStart(AlternateBaseCurveSource.GetCurve(Me)), LPklA, Ins_AxisX, SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(263), Ins_AxisZ))
        DrawingAttributeSetter.SetText(AltLowerArrowGetter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(AltLowerLengthSource.GetValue(Me), DataTables.GetInt(2))))
        AltUpperArrowSetter.Apply(Me, ArrowGeometryFactory.Create(PointReader.GetEnd(AlternateBaseCurveSource.GetCurve(Me)), LPklB, Ins_AxisX, -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(263), Ins_AxisZ))
        DrawingAttributeSetter.SetText(AltUpperArrowGetter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(AltUpperLengthSource.GetValue(Me), DataTables.GetInt(2))))
        ' LPklSegement is reused here for a new line. Both ends sit at IntersectPonB's Z, with X
        ' from entries 51 and 20 and Y from entry 13, so the line is level at the height of the
        ' centre anchor.
        LPklSegement = New Rhino.Geometry.Line(DataTables.GetDouble(51), DataTables.GetDouble(13), CoordinateZ.GetZ(IntersectPonB), DataTables.GetDouble(20), DataTables.GetDouble(13), CoordinateZ.GetZ(IntersectPonB))
        ' DepthPoint is the first crossing of that level line with the alternate plane at
        ' tolerance entry 16, so the line must reach the plane.
        DepthPoint = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveConverter2.ToNurbsCurve(LPklSegement), Ins_Plan, DataTables.GetDouble(16)), DataTables.GetInt(0)))
        ' The depth arrow runs from the centre anchor to DepthPoint. It is the only arrow that
        ' uses the Y axis as its direction, and its offset is the scale times entry 92, positive.
        AltDepthArrowSetter.Apply(Me, ArrowGeometryFactory.Create(IntersectPonB, DepthPoint, Ins_AxisX, SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(92), Ins_AxisY))
        DrawingAttributeSetter.SetText(AltDepthArrowGetter.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(AltDepthLengthSource.GetValue(Me), DataTables.GetInt(2))))

        ' If(…, 1, 0) turns the Boolean flag into an integer so it can be compared with entry 0.
        ' The matching branch builds the three-edge lip; the Else branch builds the notched lip.
        If If(ProfileModeFlag.GetValue(Me), 1, 0) = DataTables.GetInt(0) Then
            'Front
            AltLipFront1Setter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                Ins_AxisX,
                -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(10),
                CurveFactory2.Direction(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
            ' This layout matches the primary method's first lip on the alternate curve, with
            ' string 94722 as the label suffix.
            DrawingAttributeSetter.SetText(AltLipFront1Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AltLipFront1LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94722)))
            'Ends
            AltLipEnd1Setter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
                Ins_AxisX,
                -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(10),
                CurveFactory2.Direction(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))
            ' The Ends arrow spans control points 6 and 7 in this layout. The notched layout moves
            ' it to 7 and 14.
            DrawingAttributeSetter.SetText(AltLipEnd1Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AltLipEnd1LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94722)))
            'Sisi Lip
            AltLipEdge1Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
            ' The edge chain 1–5, 5–6, 6–7 mirrors the primary lip. AltNotchEdge, AltNotch1 and
            ' AltNotch2 are not written in this branch.
            AltLipEdge2Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))))))
            AltLipEdge3Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))
        Else
            ' The notched layout first draws a helper segment from control point 5 to control
            ' point 7. This segment is used only to place NotchPoint and is not stored.
            Dim LipEndSegment As Rhino.Geometry.NurbsCurve = CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(7)))))
            ' SegmentParam is reused for the parameter of control point 6 on the 5–7 segment,
            ' replacing its role from the centre arrow.
            CurveParameterFinder.FindParameter(LipEndSegment, ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))), SegmentParam)
            ' NotchPoint is where that parameter falls on the 5–7 line, which gives a point on
            ' that line tied to point 6. Both notch arrows end there.
            Dim NotchPoint As Rhino.Geometry.Point3d = CurvePointEvaluator.PointAt(LipEndSegment, SegmentParam)
            'Front
            AltLipFront1Setter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                Ins_AxisX,
                -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(10),
                CurveFactory2.Direction(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
            ' The Front arrow is the same as in the other layout.
            DrawingAttributeSetter.SetText(AltLipFront1Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AltLipFront1LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94722)))
            'Ends
            AltLipEnd1Setter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(14))),
                Ins_AxisX,
                -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(10),
                CurveFactory2.Direction(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(14))))))
            ' Ends1 now spans control points 7 and 14, so this layout needs the alternate curve to
            ' have more control points than entry 14.
            DrawingAttributeSetter.SetText(AltLipEnd1Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AltLipEnd1LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94722)))
            ' Notch1 spans control point 5 to NotchPoint with a positive entry-92 offset. Its
            ' direction is built from NotchPoint toward point 5, the reverse of the endpoint
            ' order.
            AltNotch1Setter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                NotchPoint,
                Ins_AxisX,
                SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(92),
                CurveFactory2.Direction(
                    NotchPoint,
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
            ' The Notch1 label takes the rounded AltNotch1 length with the same suffix as the
            ' other alternate lip labels.
            DrawingAttributeSetter.SetText(AltNotch1Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AltNotch1LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94722)))
            ' Notch2 spans control point 6 to NotchPoint. Its offset is the negated scale times
            ' entry 13, and its direction is built from point 6 toward NotchPoint.
            AltNotch2Setter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                NotchPoint,
                Ins_AxisX,
                -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(13),
                CurveFactory2.Direction(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                    NotchPoint)))
            ' Both notch labels use string 94722, matching the lip arrows in this method.
            DrawingAttributeSetter.SetText(AltNotch2Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AltNotch2LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94722)))
            'Sisi Lip
            AltLipEdge1Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))))))
            ' The edges 1–5, 5–6 and 6–7 are stored in both layouts. Only the notched layout adds
            ' the 7–14 edge below.
            AltLipEdge2Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(5))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))))))
            AltLipEdge3Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(7))))))
            ' This extra edge matches the shifted Ends1 arrow from 7 to 14, so the drawn chain
            ' reaches control point 14.
            AltNotchEdgeSetter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(7))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(14))))))
        End If

        'Front
        AltLipFront2Setter.Apply(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))),
            Ins_AxisX,
            -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))
        ' Whatever the layout above, the second lip is built the same way as in the primary
        ' method, from control points 4, 1, 0 and 2 on the alternate curve.
        DrawingAttributeSetter.SetText(AltLipFront2Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AltLipFront2LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94722)))
        'Ends
        AltLipEnd2Setter.Apply(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            Ins_AxisX,
            -SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(10),
            CurveFactory2.Direction(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))
        ' Ends2 spans 0 to 2 with the shared negated entry-10 offset.
        DrawingAttributeSetter.SetText(AltLipEnd2Getter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AltLipEnd2LengthSource.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(94722)))
        'Sisi Lip
        AltLipEdge4Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(2))))))
        ' The second edge chain 0–2, 2–4, 4–1 closes at point 1, which the first lip also uses in
        ' both layouts.
        AltLipEdge5Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(4))))))
        ' This is the last edge of the alternate second lip. After it, only the fiber dimensions
        ' remain.
        AltLipEdge6Setter.Apply(Me, CurveConverter2.ToNurbsCurve(New Rhino.Geometry.Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(AlternateBaseCurveSource.GetCurve(Me)), DataTables.GetInt(1))))))

        '=Lampir FIBER Perekat 1 LEFT='
        If AltFiberLeftSizeSource.GetValue(Me) = DataTables.GetDouble(13) Then AltFiberLeftSizeSetter.Apply(Me, DataTables.GetDouble(16))
        ' The line just above has stored entry 16 in place of a left size equal to entry 13. The
        ' dimension starts at the alternate curve's start, with the same offset and scale
        ' arguments as the primary method.
        AltFiberLeftDimSetter.Apply(Me, DimensionFactory.Create(AnchorPointReader.GetStart(AlternateBaseCurveSource.GetCurve(Me)), Ins_AxisX, Ins_AxisY, SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(16), AltFiberLeftSizeSource.GetValue(Me), SingletonHolder468.GetScale(LastPerekat1) / DataTables.GetDouble(23)))
        ' The label rule matches the primary method, with string 94720 as the suffix. Entry 16
        ' gives the integer form of entry 0; any other size gives size times entry 32 divided by
        ' entry 31, rounded.
        If AltFiberLeftSizeSource.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AltFiberLeftDimGetter.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(94720)))
        Else
            DrawingAttributeSetter.SetText(AltFiberLeftDimGetter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AltFiberLeftSizeSource.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(94720)))
        End If
        '=Lampir FIBER Perekat 1 RIGHT='
        If AltFiberRightSizeSource.GetValue(Me) = DataTables.GetDouble(13) Then AltFiberRightSizeSetter.Apply(Me, DataTables.GetDouble(16))
        ' The right dimension starts at the alternate curve's end, with a unitized Y axis and the
        ' negated size, as on the primary side.
        AltFiberRightDimSetter.Apply(Me, DimensionFactory.Create(PointReader.GetEnd(AlternateBaseCurveSource.GetCurve(Me)), Ins_AxisX, VectorUnitizer.Apply(Ins_AxisY), SingletonHolder468.GetScale(LastPerekat1) * DataTables.GetDouble(16), -AltFiberRightSizeSource.GetValue(Me), SingletonHolder468.GetScale(LastPerekat1) / DataTables.GetDouble(23)))
        ' The label uses the stored positive size with suffix 94720. These are the last values
        ' this method writes.
        If AltFiberRightSizeSource.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AltFiberRightDimGetter.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(94720)))
        Else
            DrawingAttributeSetter.SetText(AltFiberRightDimGetter.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AltFiberRightSizeSource.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(94720)))
        End If
    End Function

End Class
