' Builds the body, dimensions and edge lines of an Insert object in one pass, working in the frame
' of the plane returned by PlaneProvider.GetBasePlane(Me). It may first replace the stored body
' with a brep passed through BrepJoiner2.Project. It then finds two top points where the last
' model's curve crosses that plane and places the top width, spot, height, bend, nip and angle
' dimensions and the edge lines. Most anchor points are control points of
' DocumentSource.GetCurve(Me), and BendModeFlag chooses between a three-segment and a four-segment
' outline. Each dimension is stored through its setter before the matching getter reads it back to
' receive its text.
Option Explicit On
Option Strict On
Imports System.Math
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect
Imports Rhino.DocObjects
Imports Rhino.Collections
Imports Rhino.DocObjects.Tables
Partial Public Class Insert
    ''' <summary>
    ''' Steps depend on earlier ones: the ordered top points feed the spot dimensions, TopCrvMid
    ''' feeds the top width and height dimensions, and AngleAValue and AngleBValue may be rewritten
    ''' before their dimensions are built. Returns True whenever the end is reached; exceptions from
    ''' the helpers propagate.
    ''' </summary>
    Friend Function BuildFeatures(ByVal doc As RhinoDoc) As Boolean

        ' The frame vectors below all come from this one plane: X for LACSVec1PLN, Y for WidVecPLN
        ' and the normal for SVecPLN. Every dimension in the method shares them, so they stay
        ' consistent with each other.
        Dim BackMainPLN As Plane = New Plane(PlaneProvider.GetBasePlane(Me))
        Dim LACSVec1PLN As Vector3d = FrameVectorCalc.GetXAxis(BackMainPLN)
        Dim WidVecPLN As Vector3d = PlaneAxisGetter.GetYAxis(BackMainPLN)
        Dim SVecPLN As Vector3d = NormalCalc.GetNormal(BackMainPLN)
        ' LastObject is fetched once and reused for the plane intersection and for every
        ' SingletonHolder468.GetScale offset, so all those offsets scale by the same factor.
        Dim LastObject As Last = SingletonHolder456.GetModel(SingletonHolder455.GetInstance())

        ' When this combined flag test fails, the body-replacement block is skipped entirely and
        ' whatever body the object already holds is kept.
        If FlagEvaluator.Evaluate(BrepSelector.Pick(SingletonHolder476.GetItem(SingletonHolder455.GetInstance())), CObj(DataTables.GetInt(2) <> 0), DataTables.GetInt(0) <> 0) Then
            ' The model test chooses the source of the replacement body: BrepLookup when it
            ' passes, BorderBrepLookup otherwise.
            If ConditionCheck.IsMet(SingletonHolder456.GetModel(SingletonHolder455.GetInstance())) Then
                If BrepLookup.GetBody(Me) IsNot Nothing Then
                    ' The array has DataTables.GetInt(2) slots, indices 0 to that count minus one.
                    ' Only the slot at DataTables.GetInt(0) is filled and the rest stay Nothing,
                    ' so that index must fall inside the array.
                    Dim BodyArr As Brep() = New Brep(DataTables.GetInt(2) - 1) {}
                    BodyArr(DataTables.GetInt(0)) = BrepLookup.GetBody(Me)
                    FeatureWriter.SetBody(Me, BrepJoiner2.Project(BodyArr, BackMainPLN))
                Else
                    ' Storing the default brep when no source body exists replaces any earlier
                    ' body, so a body from a previous build cannot remain.
                    FeatureWriter.SetBody(Me, EmptyBrepSource.GetDefault())
                End If
            Else
                If BorderBrepLookup.GetBody(Me) IsNot Nothing Then
                    ' Same single-slot array layout as the branch above, filled from the border
                    ' source instead.
                    Dim BorderArr As Brep() = New Brep(DataTables.GetInt(2) - 1) {}
                    BorderArr(DataTables.GetInt(0)) = BorderBrepLookup.GetBody(Me)
                    FeatureWriter.SetBody(Me, BrepJoiner2.Project(BorderArr, BackMainPLN))
                Else
                    FeatureWriter.SetBody(Me, EmptyBrepSource.GetDefault())
                End If
            End If
        End If

        ' The last model's curve is cut by the base plane within the tolerance
        ' DataTables.GetDouble(16). The result must hold entries at both DataTables.GetInt(0) and
        ' DataTables.GetInt(2), since both are read below.
        Dim TOP_A_int As CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.GetCurve(LastObject), BackMainPLN, DataTables.GetDouble(16))
        Dim TOP_A_pt As Point3d
        Dim TOP_B_pt As Point3d
        ' The two crossings are ordered by Y. For example, if the first entry has Y 40 and the
        ' second Y 10, TOP_A_pt takes the first. On equal Y the test is false, so TOP_A_pt takes
        ' the entry at DataTables.GetInt(2).
        Dim TopSearchPointA As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(TOP_A_int, DataTables.GetInt(0)))
        Dim TopSearchY As Double = PointYReader2.GetY(TopSearchPointA)
        TopSearchPointA = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(TOP_A_int, DataTables.GetInt(2)))
        If TopSearchY > PointYReader2.GetY(TopSearchPointA) Then
            TOP_A_pt = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(TOP_A_int, DataTables.GetInt(0)))
            TOP_B_pt = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(TOP_A_int, DataTables.GetInt(2)))
        Else
            TOP_A_pt = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(TOP_A_int, DataTables.GetInt(2)))
            TOP_B_pt = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(TOP_A_int, DataTables.GetInt(0)))
        End If
        ' Both top points go through the same PointProjector.Project call, built from the profile
        ' direction scaled with the plane normal. The top line and the spot dimensions below
        ' therefore use the moved points, not the raw crossings.
        TOP_A_pt = PointProjector.Project(VectorScaler3.Scale(ProfileSource.GetDirection(Me), NormalCalc.GetNormal(BackMainPLN)), TOP_A_pt)
        TOP_B_pt = PointProjector.Project(VectorScaler3.Scale(ProfileSource.GetDirection(Me), NormalCalc.GetNormal(BackMainPLN)), TOP_B_pt)
        ' TopCrv is converted from this line. TopLine is reassigned later for the height probe,
        ' which does not alter TopCrv.
        Dim TopLine As Line = New Line(TOP_A_pt, TOP_B_pt)
        Dim TopCrv As NurbsCurve = CurveConverter2.ToNurbs(TopLine)
        ' TopCrvMid is the first crossing of the sweep curve with the document curve, found with
        ' the two tolerances from DataTables.GetDouble(21) and DataTables.GetDouble(14). It is the
        ' reference point for both the top width and the height dimensions.
        Dim TopCrvMid As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(SweepSource.GetCurve(Me), DocumentSource.GetCurve(Me), DataTables.GetDouble(21), DataTables.GetDouble(14)), DataTables.GetInt(0)))

        Dim TopMidVecD As Double
        Dim TopMidPt As Point3d
        ' ClosestPoint is given TopMidVecD, which is then read as the parameter on TopCrv.
        ' TopMidPt is therefore the point on the top line nearest TopCrvMid.
        CurveParameterFinder.ClosestPoint(TopCrv, TopCrvMid, TopMidVecD)
        TopMidPt = CurvePointEvaluator.PointAt(TopCrv, TopMidVecD)

        ' The top width dimension runs from the foot point on the top line to TopCrvMid. Its text
        ' is the stored TopWidthValue, not a length measured from this geometry.
        TopWidthDimSetter.Apply(Me, ArrowGeometryFactory.Create(TopMidPt, TopCrvMid, LACSVec1PLN, DataTables.GetDouble(13), SVecPLN))
        DrawingAttributeSetter.SetText(TopWidthDimGetter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(TopWidthValue.Read(Me), DataTables.GetInt(2))))
        ' Spot A is anchored at the document curve's anchor point and Spot B at its PointReader
        ' point. Spot B uses the same scaled offset with the opposite sign: with a scale of 2, the
        ' offsets are 2 times and minus 2 times DataTables.GetDouble(263).
        SpotADimSetter.Apply(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetAnchor(DocumentSource.GetCurve(Me)), TOP_A_pt, LACSVec1PLN, SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(263), SVecPLN))
        DrawingAttributeSetter.SetText(SpotADimGetter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(SpotAValue.Read(Me), DataTables.GetInt(2))))
        SpotBDimSetter.Apply(Me, ArrowGeometryFactory.Create(PointReader.ReadPoint(DocumentSource.GetCurve(Me)), TOP_B_pt, LACSVec1PLN, -SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(263), SVecPLN))
        DrawingAttributeSetter.SetText(SpotBDimGetter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(SpotBValue.Read(Me), DataTables.GetInt(2))))
        ' The height probe is a line held at constant Y and at TopCrvMid's Z, running in X between
        ' DataTables.GetDouble(51) and DataTables.GetDouble(20). Its crossing with the base plane
        ' gives the far end of the height dimension.
        TopLine = New Line(DataTables.GetDouble(51), DataTables.GetDouble(13), CoordinateZ.GetZ(TopCrvMid), DataTables.GetDouble(20), DataTables.GetDouble(13), CoordinateZ.GetZ(TopCrvMid))
        Dim TopHight_Topcrv As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(CurveConverter2.ToNurbs(TopLine), BackMainPLN, DataTables.GetDouble(16)), DataTables.GetInt(0)))
        ' The height dimension passes WidVecPLN as its last argument, where the top width and spot
        ' dimensions pass SVecPLN.
        HeightDimSetter.Apply(Me, ArrowGeometryFactory.Create(TopCrvMid, TopHight_Topcrv, LACSVec1PLN, SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(92), WidVecPLN))
        DrawingAttributeSetter.SetText(HeightDimGetter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(HeightValue.Read(Me), DataTables.GetInt(2))))

        ' The Boolean flag is turned into 1 or 0 and compared with DataTables.GetInt(0). A match
        ' selects the three-segment outline; any other value selects the four-segment outline with
        ' nip dimensions.
        If If(BendModeFlag.Read(Me), 1, 0) = DataTables.GetInt(0) Then
            ' Every control-point read in this method calls DocumentSource.GetCurve(Me) again. The
            ' curve must stay unchanged during the call and must supply control points at every
            ' index used.
            FirstBendDimSetter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))),
                LACSVec1PLN,
                -SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(10),
                CurveFactory2.Between(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(1))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))))))
            ' Bend texts join the rounded, formatted stored value with
            ' StringTable.GetString(94727). All bend and nip texts use that same suffix.
            DrawingAttributeSetter.SetText(FirstBendDimGetter.Read(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(FirstBendValue.Read(Me), DataTables.GetInt(2))), StringTable.GetString(94727)))
            SecondBendDimSetter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(7))),
                LACSVec1PLN,
                -SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(10),
                CurveFactory2.Between(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(6))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(7))))))
            DrawingAttributeSetter.SetText(SecondBendDimGetter.Read(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(SecondBendValue.Read(Me), DataTables.GetInt(2))), StringTable.GetString(94727)))
            ' The edges chain through the control points at indices GetInt(1), GetInt(5),
            ' GetInt(6) and GetInt(7). Each edge starts where the previous one ends.
            FirstEdgeLineSetter.Apply(Me, CurveConverter2.ToNurbs(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))))))
            SecondEdgeLineSetter.Apply(Me, CurveConverter2.ToNurbs(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(6))))))
            ThirdEdgeLineSetter.Apply(Me, CurveConverter2.ToNurbs(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(7))))))
        Else
            ' BendPt is the point on the segment from control point GetInt(5) to GetInt(7) nearest
            ' control point GetInt(6). For example, with ends at (0,0,0) and (0,10,0) and a middle
            ' point at (2,4,0), BendPt is (0,4,0). TopMidVecD is reused here; its earlier value is
            ' no longer needed because TopMidPt is already computed.
            Dim BendCrv As NurbsCurve = CurveConverter2.ToNurbs(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(7)))))
            CurveParameterFinder.ClosestPoint(BendCrv, ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(6))), TopMidVecD)
            Dim BendPt As Point3d = CurvePointEvaluator.PointAt(BendCrv, TopMidVecD)
            FirstBendDimSetter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))),
                LACSVec1PLN,
                -SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(10),
                CurveFactory2.Between(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(1))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))))))
            DrawingAttributeSetter.SetText(FirstBendDimGetter.Read(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(FirstBendValue.Read(Me), DataTables.GetInt(2))), StringTable.GetString(94727)))
            ' In this mode the second bend spans control points GetInt(7) to GetInt(14), where the
            ' other mode uses GetInt(6) to GetInt(7). The curve must therefore have a point at
            ' GetInt(14).
            SecondBendDimSetter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(7))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(14))),
                LACSVec1PLN,
                -SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(10),
                CurveFactory2.Between(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(7))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(14))))))
            DrawingAttributeSetter.SetText(SecondBendDimGetter.Read(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(SecondBendValue.Read(Me), DataTables.GetInt(2))), StringTable.GetString(94727)))
            ' The two nip dimensions both end at BendPt, one starting at control point GetInt(5)
            ' and one at GetInt(6). Their offsets differ in sign and in table entry: plus
            ' DataTables.GetDouble(92) and minus DataTables.GetDouble(13), each times the scale.
            NipTopDimSetter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))),
                BendPt,
                LACSVec1PLN,
                SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(92),
                CurveFactory2.Between(
                    BendPt,
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))))))
            DrawingAttributeSetter.SetText(NipTopDimGetter.Read(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(NipTopValue.Read(Me), DataTables.GetInt(2))), StringTable.GetString(94727)))
            NipBottomDimSetter.Apply(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(6))),
                BendPt,
                LACSVec1PLN,
                -SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(13),
                CurveFactory2.Between(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(6))),
                    BendPt)))
            DrawingAttributeSetter.SetText(NipBottomDimGetter.Read(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(NipBottomValue.Read(Me), DataTables.GetInt(2))), StringTable.GetString(94727)))
            ' Four edges chain GetInt(1), GetInt(5), GetInt(6), GetInt(7) and GetInt(14). This
            ' adds one segment beyond the other mode's chain and sets FourthEdgeLineSetter, which
            ' that mode leaves untouched.
            FirstEdgeLineSetter.Apply(Me, CurveConverter2.ToNurbs(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))))))
            SecondEdgeLineSetter.Apply(Me, CurveConverter2.ToNurbs(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(5))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(6))))))
            ThirdEdgeLineSetter.Apply(Me, CurveConverter2.ToNurbs(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(6))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(7))))))
            FourthEdgeLineSetter.Apply(Me, CurveConverter2.ToNurbs(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(7))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(14))))))
        End If

        ' The third and fourth bend dimensions are built in both modes, spanning control points
        ' GetInt(4) to GetInt(1) and GetInt(0) to GetInt(2).
        ThirdBendDimSetter.Apply(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(1))),
            LACSVec1PLN,
            -SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(10),
            CurveFactory2.Between(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(1))))))
        DrawingAttributeSetter.SetText(ThirdBendDimGetter.Read(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(ThirdBendValue.Read(Me), DataTables.GetInt(2))), StringTable.GetString(94727)))
        FourthBendDimSetter.Apply(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(2))),
            LACSVec1PLN,
            -SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(10),
            CurveFactory2.Between(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(0))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(2))))))
        DrawingAttributeSetter.SetText(FourthBendDimGetter.Read(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(FourthBendValue.Read(Me), DataTables.GetInt(2))), StringTable.GetString(94727)))
        ' The base, side and return edges chain GetInt(0), GetInt(2), GetInt(4) and GetInt(1). The
        ' last one ends where the first edge of either mode begins, so together they follow the
        ' curve's control points in one sequence.
        BaseEdgeLineSetter.Apply(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(2))))))
        SideEdgeLineSetter.Apply(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(4))))))
        ReturnEdgeLineSetter.Apply(Me, CurveConverter2.ToNurbs(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetItem(ControlPointSelector.GetPoints(DocumentSource.GetCurve(Me)), DataTables.GetInt(1))))))

        ' A stored angle equal to DataTables.GetDouble(13) is replaced by DataTables.GetDouble(16)
        ' before the dimension is built. The dimension and the text test below then see the
        ' replaced value.
        If AngleAValue.Read(Me) = DataTables.GetDouble(13) Then AngleAValueSetter.Apply(Me, DataTables.GetDouble(16))
        ' The angular dimension sits at the curve's anchor point, spans from LACSVec1PLN toward
        ' WidVecPLN, and takes a radius and a last argument that both scale with the same factor.
        AngleADimSetter.Apply(Me, DimensionFactory.CreateAngular(AnchorPointReader.GetAnchor(DocumentSource.GetCurve(Me)), LACSVec1PLN, WidVecPLN, SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(16), AngleAValue.Read(Me), SingletonHolder468.GetScale(LastObject) / DataTables.GetDouble(23)))
        ' An angle equal to DataTables.GetDouble(16) gets fixed text made from the integer
        ' DataTables.GetInt(0) and suffix 94725. Any other angle is scaled by
        ' DataTables.GetDouble(32) divided by DataTables.GetDouble(31) and rounded before
        ' formatting.
        If AngleAValue.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AngleADimGetter.Read(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(94725)))
        Else
            DrawingAttributeSetter.SetText(AngleADimGetter.Read(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleAValue.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(94725)))
        End If
        ' Angle B follows the same replacement rule as angle A.
        If AngleBValue.Read(Me) = DataTables.GetDouble(13) Then AngleBValueSetter.Apply(Me, DataTables.GetDouble(16))
        ' Angle B mirrors angle A. It sits at the PointReader point, takes the stored angle
        ' negated, and uses a unitized width vector where angle A passes WidVecPLN directly.
        AngleBDimSetter.Apply(Me, DimensionFactory.CreateAngular(PointReader.ReadPoint(DocumentSource.GetCurve(Me)), LACSVec1PLN, VectorUnitizer.Unitize(WidVecPLN), SingletonHolder468.GetScale(LastObject) * DataTables.GetDouble(16), -AngleBValue.Read(Me), SingletonHolder468.GetScale(LastObject) / DataTables.GetDouble(23)))
        If AngleBValue.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(AngleBDimGetter.Read(Me), TextFormatter3.Join(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(94725)))
        Else
            DrawingAttributeSetter.SetText(AngleBDimGetter.Read(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleBValue.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(94725)))
        End If
        ' Reached after every step has run, so success is reported whichever bend mode was used.
        Return True
    End Function
End Class
