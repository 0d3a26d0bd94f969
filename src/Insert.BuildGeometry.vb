' Builds an Insert's annotation geometry: a working plane, two cut points from the active Last's
' curves, linear dimensions with rounded text labels, and line segments between control points of
' a curve taken from Me. BuildGeometry and BuildAlternateGeometry run the same sequence of steps.
' They differ in where the plane and curve come from (fud.agkm/fuy.agmc versus fue.agko/fva.agmg),
' in the accessors the results are stored through, and in the label suffix strings. Each method
' may first store a Brep. It then cuts the Last's curves with the plane to get the endpoints that
' later dimensions anchor to. Offsets scale with the Last's length, and every numeric label is
' rounded with the same GetInt(2) argument.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Collections
Imports Rhino.DocObjects
Partial Public Class Insert
    ''' <summary>
    ''' Fills this Insert's Brep, dimensions, label texts and segment curves in one pass. Later
    ''' steps read lineStartPoint, lineEndPoint and vertexPointA from earlier steps, so the blocks
    ''' must keep their order.
    ''' </summary>
    Friend Function BuildGeometry(ByVal doc As RhinoDoc) As Boolean
        ' Every intersection, direction vector and Brep join below uses this plane, so changing
        ' its source moves all of the output together.
        Dim plane As Plane = New Plane(fud.agkm(Me))

        ' Go by the calls, not the variable names: xAxis is FrameVectorCalc.ufd, yAxis is
        ' PlaneAxisGetter.Normal and zAxis is NormalCalc.GetYAxis of the same plane. zAxis sets
        ' the direction of the first three dimensions, and yAxis that of circle_y1_plus and the
        ' two fixpoint dimensions.
        Dim xAxis As Vector3d = FrameVectorCalc.ufd(plane)
        Dim yAxis As Vector3d = PlaneAxisGetter.Normal(plane)
        Dim zAxis As Vector3d = NormalCalc.GetYAxis(plane)

        ' The active Last is read once here and reused for the curve cut and for every offset
        ' scaled by SingletonHolder468.GetLength(lastrec). The check below calls the same getter
        ' again instead of using lastrec.
        Dim lastrec As Last = SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())

        ' fdq.afdo is reached only when FlagEvaluator.xfm returns True. Otherwise the stored Brep
        ' is left as it was, and the rest of the method still runs. ConditionCheck.adjm then picks
        ' which Brep goes into the join.
        If FlagEvaluator.xfm(BrepSelector.abcm(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), CBool(DataTables.GetInt(2)), CBool(DataTables.GetInt(0))) Then
            If ConditionCheck.adjm(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())) Then
                If BrepLookup.ahaw(Me) IsNot Nothing Then
                    ' VB array bounds give the upper index, so this array has GetInt(2) elements.
                    ' Only the slot at GetInt(0) is filled; the other slots stay Nothing when the
                    ' array is passed to BrepJoiner2.ahay with the plane.
                    Dim breps As Brep() = New Brep(DataTables.GetInt(2) - 1) {}
                    breps(DataTables.GetInt(0)) = BrepLookup.ahaw(Me)
                    fdq.afdo(Me, BrepJoiner2.ahay(breps, plane))
                Else
                    ' When BrepLookup.ahaw(Me) returns Nothing, the result of
                    ' EmptyBrepSource.xsc() is stored instead of a join. As a result, every path
                    ' inside the outer If ends in one fdq.afdo call.
                    fdq.afdo(Me, EmptyBrepSource.xsc())
                End If
            Else
                If BrepLookup.ahaw(Me) IsNot Nothing Then
                    Dim breps As Brep() = New Brep(DataTables.GetInt(2) - 1) {}
                    breps(DataTables.GetInt(0)) = fyj.agsy(Me)
                    fdq.afdo(Me, BrepJoiner2.ahay(breps, plane))
                Else
                    fdq.afdo(Me, EmptyBrepSource.xsc())
                End If
            End If
        End If

        ' Cuts the Last's curves from CurveCollector.usd with the plane at tolerance
        ' GetDouble(16). Events at indexes GetInt(0) and GetInt(2) are read below, so the cut has
        ' to produce both.
        Dim row As Rhino.Geometry.Intersect.CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.usd(lastrec), plane, DataTables.GetDouble(16))

        Dim lineStartPoint As Point3d
        Dim lineEndPoint As Point3d
        ' Orders the two cut points by the Y that PointYReader2.GetY returns, so lineStartPoint
        ' never has the smaller Y. For example, with Y 5 at event GetInt(0) and Y 3 at event
        ' GetInt(2), event GetInt(0) becomes the start. When the Y values are equal, the Else
        ' branch makes event GetInt(2) the start.
        If PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(0)))) > PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(2)))) Then
            lineStartPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(0)))
            lineEndPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(2)))
        Else
            lineStartPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(2)))
            lineEndPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(0)))
        End If

        ' Both endpoints go through PointProjector.agxi with the same vector, built by
        ' VectorScaler3.ubx from ProfileSource.affw(Me) and the axis zAxis also holds. This gives
        ' both ends the same treatment before endLine, circle_x1_plus and circle_x2_minus use
        ' them.
        lineStartPoint = PointProjector.agxi(VectorScaler3.ubx(ProfileSource.affw(Me), NormalCalc.GetYAxis(plane)), lineStartPoint)
        lineEndPoint = PointProjector.agxi(VectorScaler3.ubx(ProfileSource.affw(Me), NormalCalc.GetYAxis(plane)), lineEndPoint)

        Dim endLine As New Line(lineStartPoint, lineEndPoint)

        ' The line becomes a NurbsCurve so that a curve parameter can be found on it for
        ' vertexPointA.
        Dim nc As NurbsCurve = CurveConverter2.ToNurbsCurve(endLine)

        ' vertexPointA is event GetInt(0) of CurveIntersector.uzn between SweepSource.agmy(Me) and
        ' fuy.agmc(Me), with tolerances GetDouble(21) and GetDouble(14). The first dimension and
        ' vertexPointB both build on it.
        Dim vertexPointA As Point3d = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.uzn(SweepSource.agmy(Me), fuy.agmc(Me), DataTables.GetDouble(21), DataTables.GetDouble(14)), DataTables.GetInt(0)))
        Dim t1 As Double
        ' t1 starts as 0 and gets its value from CurveParameterFinder.ClosestPoint. ProjectCenter
        ' is then what CurvePointEvaluator.uaj returns for nc at t1.
        CurveParameterFinder.ClosestPoint(nc, vertexPointA, t1)
        Dim ProjectCenter As Point3d = CurvePointEvaluator.uaj(nc, t1)

        ' Dimension from ProjectCenter to vertexPointA, with offset GetDouble(13) and zAxis as its
        ' direction. Like each dimension below, it is stored through one accessor and then
        ' labelled through a second one.
        Dim circle As LinearDimension = ArrowGeometryFactory.CreateDimension(ProjectCenter, vertexPointA, xAxis, DataTables.GetDouble(13), zAxis)

        giv.ahns(Me, circle)
        ' Each label is rounded by SingletonHolder464.Round with the same GetInt(2) argument, so all
        ' labels in this routine share one rounding.
        DrawingAttributeSetter.SetText(giw.ahnu(Me), NumberFormatter.ToText(SingletonHolder464.Round(frs.agfq(Me), DataTables.GetInt(2))))

        ' Offset is Length × GetDouble(263). This dimension pairs the end point of fuy.agmc(Me)
        ' with lineStartPoint, the cut point whose Y is not smaller.
        Dim circle_x1_plus As LinearDimension = ArrowGeometryFactory.CreateDimension(AnchorPointReader.GetEndPoint(fuy.agmc(Me)), lineStartPoint, xAxis, SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(263), zAxis)
        gix.ahnw(Me, circle_x1_plus)
        DrawingAttributeSetter.SetText(giy.ahny(Me), NumberFormatter.ToText(SingletonHolder464.Round(ftd.agim(Me), DataTables.GetInt(2))))

        ' Mirrors circle_x1_plus: it pairs the start point of the curve with lineEndPoint and uses
        ' the same offset negated.
        Dim circle_x2_minus As LinearDimension = ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(fuy.agmc(Me)), lineEndPoint, xAxis, -SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(263), zAxis)
        giz.ahoa(Me, circle_x2_minus)
        DrawingAttributeSetter.SetText(gja.ahoc(Me), NumberFormatter.ToText(SingletonHolder464.Round(fte.agio(Me), DataTables.GetInt(2))))

        ' hier fehl noch kein Kreis oder so
        Dim vertexPointB As Point3d = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurvePlaneIntersector.Intersect(CurveConverter2.ToNurbsCurve(New Line(DataTables.GetDouble(51), DataTables.GetDouble(13), CoordinateZ.GetZ(vertexPointA), DataTables.GetDouble(20), DataTables.GetDouble(13), CoordinateZ.GetZ(vertexPointA))), plane, DataTables.GetDouble(16)), DataTables.GetInt(0)))
        ' vertexPointB lies on a line whose two ends both have vertexPointA's Z, so A and B share
        ' that Z. This dimension uses yAxis as its direction and Length × GetDouble(92) as its
        ' offset.
        Dim circle_y1_plus As LinearDimension = ArrowGeometryFactory.CreateDimension(vertexPointA, vertexPointB, xAxis, SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(92), yAxis)
        gjb.ahoe(Me, circle_y1_plus)
        DrawingAttributeSetter.SetText(gjc.ahog(Me), NumberFormatter.ToText(SingletonHolder464.Round(ftf.agiq(Me), DataTables.GetInt(2))))

        ' Each control-point dimension measures between two control points of fuy.agmc(Me). Its
        ' direction is CurveFactory2.Subtract of those same two points, and its offset is −Length
        ' × GetDouble(10). Its label appends StringTable.sus(94793) to the rounded value.
        gjd.ahoi(Me, ArrowGeometryFactory.CreateDimension(fuy.agmc(Me).Points(DataTables.GetInt(1)).Location, fuy.agmc(Me).Points(DataTables.GetInt(5)).Location, xAxis, -SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(10), CurveFactory2.Subtract(fuy.agmc(Me).Points(DataTables.GetInt(1)).Location, fuy.agmc(Me).Points(DataTables.GetInt(5)).Location)))
        DrawingAttributeSetter.SetText(gje.ahok(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(fin.afni(Me), DataTables.GetInt(2))), StringTable.sus(94793)))

        gjf.ahom(Me, ArrowGeometryFactory.CreateDimension(fuy.agmc(Me).Points(DataTables.GetInt(6)).Location, fuy.agmc(Me).Points(DataTables.GetInt(7)).Location, xAxis, -SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(10), CurveFactory2.Subtract(fuy.agmc(Me).Points(DataTables.GetInt(6)).Location, fuy.agmc(Me).Points(DataTables.GetInt(7)).Location)))
        DrawingAttributeSetter.SetText(gjg.ahoo(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(fio.afnk(Me), DataTables.GetInt(2))), StringTable.sus(94793)))

        ' Together with the three segments further down, these lines link the control points in
        ' the order GetInt(0), GetInt(2), GetInt(4), GetInt(1), GetInt(5), GetInt(6), GetInt(7).
        ' Points() is indexed directly, so the curve needs a control point at each of these
        ' indexes.
        gjh.ahoq(Me, CurveConverter2.ToNurbsCurve(New Line(fuy.agmc(Me).Points(DataTables.GetInt(1)).Location, fuy.agmc(Me).Points(DataTables.GetInt(5)).Location)))
        gji.ahos(Me, CurveConverter2.ToNurbsCurve(New Line(fuy.agmc(Me).Points(DataTables.GetInt(5)).Location, fuy.agmc(Me).Points(DataTables.GetInt(6)).Location)))
        gjj.ahou(Me, CurveConverter2.ToNurbsCurve(New Line(fuy.agmc(Me).Points(DataTables.GetInt(6)).Location, fuy.agmc(Me).Points(DataTables.GetInt(7)).Location)))
        ' The segments GetInt(4)→GetInt(1) and GetInt(0)→GetInt(2) get dimensions, labels and
        ' suffix by the same rule as GetInt(1)→GetInt(5) and GetInt(6)→GetInt(7).
        gjk.ahow(Me, ArrowGeometryFactory.CreateDimension(fuy.agmc(Me).Points(DataTables.GetInt(4)).Location, fuy.agmc(Me).Points(DataTables.GetInt(1)).Location, xAxis, -SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(10), CurveFactory2.Subtract(fuy.agmc(Me).Points(DataTables.GetInt(4)).Location, fuy.agmc(Me).Points(DataTables.GetInt(1)).Location)))
        DrawingAttributeSetter.SetText(gjl.ahoy(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(fip.afnm(Me), DataTables.GetInt(2))), StringTable.sus(94793)))
        gjm.ahpa(Me, ArrowGeometryFactory.CreateDimension(fuy.agmc(Me).Points(DataTables.GetInt(0)).Location, fuy.agmc(Me).Points(DataTables.GetInt(2)).Location, xAxis, -SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(10), CurveFactory2.Subtract(fuy.agmc(Me).Points(DataTables.GetInt(0)).Location, fuy.agmc(Me).Points(DataTables.GetInt(2)).Location)))
        DrawingAttributeSetter.SetText(gjn.ahpc(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(fiq.afno(Me), DataTables.GetInt(2))), StringTable.sus(94793)))
        ' Completes the chain from GetInt(0) through GetInt(2) and GetInt(4) to GetInt(1), where
        ' the GetInt(1)→GetInt(5) segment above continues it.
        gjo.ahpe(Me, CurveConverter2.ToNurbsCurve(New Line(fuy.agmc(Me).Points(DataTables.GetInt(0)).Location, fuy.agmc(Me).Points(DataTables.GetInt(2)).Location)))
        gjp.ahpg(Me, CurveConverter2.ToNurbsCurve(New Line(fuy.agmc(Me).Points(DataTables.GetInt(2)).Location, fuy.agmc(Me).Points(DataTables.GetInt(4)).Location)))
        gjq.ahpi(Me, CurveConverter2.ToNurbsCurve(New Line(fuy.agmc(Me).Points(DataTables.GetInt(4)).Location, fuy.agmc(Me).Points(DataTables.GetInt(1)).Location)))

        ' When ftb.agii(Me) equals GetDouble(13), fqm.agde runs with GetDouble(16) before that
        ' value is read again, so any change it makes is seen by the dimension and the label
        ' below.
        If ftb.agii(Me) = DataTables.GetDouble(13) Then fqm.agde(Me, DataTables.GetDouble(16))
        ' The dimension is anchored at the curve's end point, using xAxis and yAxis, size Length ×
        ' GetDouble(16), the value ftb.agii(Me), and Length / GetDouble(23) as the last argument.
        gjr.ahpk(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(fuy.agmc(Me)), xAxis, yAxis, SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(16), ftb.agii(Me), SingletonHolder468.GetLength(lastrec) / DataTables.GetDouble(23)))
        'GetFixpoint
        If ftb.agii(Me) = DataTables.GetDouble(16) Then
            ' When the value equals GetDouble(16), the label is the integer text of GetInt(0)
            ' followed by StringTable.sus(94799), not a scaled number.
            DrawingAttributeSetter.SetText(gjs.ahpm(Me), TextFormatter3.Concat(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(94799)))
        Else    'Add Dimensions
            ' Otherwise the value is scaled by GetDouble(32) / GetDouble(31), rounded like the
            ' other labels and given the same suffix. Both branches therefore end with the same
            ' string.
            DrawingAttributeSetter.SetText(gjs.ahpm(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(ftb.agii(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(94799)))
        End If

        ' Same steps for the curve's start point, using ftc.agik(Me). The dimension takes
        ' VectorUnitizer.upz(yAxis) and the negated value, while the label shows the value without
        ' negation.
        If ftc.agik(Me) = DataTables.GetDouble(13) Then fqn.agdg(Me, DataTables.GetDouble(16))
        gjt.ahpo(Me, DimensionFactory.aham(PointReader.GetStartPoint(fuy.agmc(Me)), xAxis, VectorUnitizer.upz(yAxis), SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(16), -ftc.agik(Me), SingletonHolder468.GetLength(lastrec) / DataTables.GetDouble(23)))
        'GetFixpoint
        If ftc.agik(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(gju.ahpq(Me), TextFormatter3.Concat(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(94799)))
        Else    'Add Dimensions
            DrawingAttributeSetter.SetText(gju.ahpq(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(ftc.agik(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(94799)))
        End If

    End Function
    ''' <summary>
    ''' Same sequence as BuildGeometry, with the plane from fue.agko(Me) and the curve from
    ''' fva.agmg(Me). The Brep goes through fdr.afdq, the results through the gjv to gkq accessors
    ''' and SingletonSlot001/002, and the label suffixes are StringTable.sus(94560) and sus(94566).
    ''' A change to the steps of one method does not carry over to the other.
    ''' </summary>
    Friend Function BuildAlternateGeometry(ByVal doc As RhinoDoc) As Boolean
        Dim plane As Plane = New Plane(fue.agko(Me))

        Dim xAxis As Vector3d = FrameVectorCalc.ufd(plane)
        Dim yAxis As Vector3d = PlaneAxisGetter.Normal(plane)
        Dim zAxis As Vector3d = NormalCalc.GetYAxis(plane)

        Dim lastrec As Last = SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())

        ' Same Brep selection as in BuildGeometry, but the result is stored through fdr.afdq. When
        ' FlagEvaluator.xfm is False, nothing is stored.
        If FlagEvaluator.xfm(BrepSelector.abcm(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), CBool(DataTables.GetInt(2)), CBool(DataTables.GetInt(0))) Then
            If ConditionCheck.adjm(SingletonHolder456.GetActiveLast(SingletonHolder455.GetPlugIn())) Then
                If BrepLookup.ahaw(Me) IsNot Nothing Then
                    Dim breps As Brep() = New Brep(DataTables.GetInt(2) - 1) {}
                    breps(DataTables.GetInt(0)) = BrepLookup.ahaw(Me)
                    fdr.afdq(Me, BrepJoiner2.ahay(breps, plane))
                Else
                    fdr.afdq(Me, EmptyBrepSource.xsc())
                End If
            Else
                If BrepLookup.ahaw(Me) IsNot Nothing Then
                    Dim breps As Brep() = New Brep(DataTables.GetInt(2) - 1) {}
                    breps(DataTables.GetInt(0)) = fyj.agsy(Me)
                    fdr.afdq(Me, BrepJoiner2.ahay(breps, plane))
                Else
                    fdr.afdq(Me, EmptyBrepSource.xsc())
                End If
            End If
        End If

        ' The cut points still come from the Last's curves, not from fva.agmg(Me), but they are
        ' cut with this method's plane.
        Dim row As Rhino.Geometry.Intersect.CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.usd(lastrec), plane, DataTables.GetDouble(16))

        Dim lineStartPoint As Point3d
        Dim lineEndPoint As Point3d
        ' Same Y ordering as above: when the Y values are equal, event GetInt(2) becomes
        ' lineStartPoint.
        If PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(0)))) > PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(2)))) Then
            lineStartPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(0)))
            lineEndPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(2)))
        Else
            lineStartPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(2)))
            lineEndPoint = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(row, DataTables.GetInt(0)))
        End If

        lineStartPoint = PointProjector.agxi(VectorScaler3.ubx(ProfileSource.affw(Me), NormalCalc.GetYAxis(plane)), lineStartPoint)
        lineEndPoint = PointProjector.agxi(VectorScaler3.ubx(ProfileSource.affw(Me), NormalCalc.GetYAxis(plane)), lineEndPoint)

        Dim endLine As New Line(lineStartPoint, lineEndPoint)

        Dim nc As NurbsCurve = CurveConverter2.ToNurbsCurve(endLine)

        ' Here vertexPointA comes from cutting SweepSource.agmy(Me) with fva.agmg(Me).
        ' ProjectCenter, the first dimension and vertexPointB all depend on it.
        Dim vertexPointA As Point3d = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurveIntersector.uzn(SweepSource.agmy(Me), fva.agmg(Me), DataTables.GetDouble(21), DataTables.GetDouble(14)), DataTables.GetInt(0)))
        Dim t1 As Double
        CurveParameterFinder.ClosestPoint(nc, vertexPointA, t1)
        Dim ProjectCenter As Point3d = CurvePointEvaluator.uaj(nc, t1)

        Dim circle As LinearDimension = ArrowGeometryFactory.CreateDimension(ProjectCenter, vertexPointA, xAxis, DataTables.GetDouble(13), zAxis)

        ' Stored through gjv.ahps, with its label built from frt.agfs(Me) rounded with GetInt(2).
        gjv.ahps(Me, circle)
        DrawingAttributeSetter.SetText(gjw.ahpu(Me), NumberFormatter.ToText(SingletonHolder464.Round(frt.agfs(Me), DataTables.GetInt(2))))

        ' The offsets are +Length × GetDouble(263) from the end point of fva.agmg(Me) and −Length
        ' × GetDouble(263) from its start point.
        Dim circle_x1_plus As LinearDimension = ArrowGeometryFactory.CreateDimension(AnchorPointReader.GetEndPoint(fva.agmg(Me)), lineStartPoint, xAxis, SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(263), zAxis)
        gjx.ahpw(Me, circle_x1_plus)
        DrawingAttributeSetter.SetText(gjy.ahpy(Me), NumberFormatter.ToText(SingletonHolder464.Round(fti.agiw(Me), DataTables.GetInt(2))))

        Dim circle_x2_minus As LinearDimension = ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(fva.agmg(Me)), lineEndPoint, xAxis, -SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(263), zAxis)
        gjz.ahqa(Me, circle_x2_minus)
        DrawingAttributeSetter.SetText(gka.ahqc(Me), NumberFormatter.ToText(SingletonHolder464.Round(ftj.agiy(Me), DataTables.GetInt(2))))

        ' hier fehl noch kein Kreis oder so
        Dim vertexPointB As Point3d = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(CurvePlaneIntersector.Intersect(CurveConverter2.ToNurbsCurve(New Line(DataTables.GetDouble(51), DataTables.GetDouble(13), CoordinateZ.GetZ(vertexPointA), DataTables.GetDouble(20), DataTables.GetDouble(13), CoordinateZ.GetZ(vertexPointA))), plane, DataTables.GetDouble(16)), DataTables.GetInt(0)))
        ' vertexPointB again shares vertexPointA's Z, because the cut line is held at that Z.
        Dim circle_y1_plus As LinearDimension = ArrowGeometryFactory.CreateDimension(vertexPointA, vertexPointB, xAxis, SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(92), yAxis)
        gkb.ahqe(Me, circle_y1_plus)
        DrawingAttributeSetter.SetText(gkc.ahqg(Me), NumberFormatter.ToText(SingletonHolder464.Round(ftk.agja(Me), DataTables.GetInt(2))))

        ' Control-point dimensions follow the same rule as in BuildGeometry, but their labels end
        ' in StringTable.sus(94560).
        gkd.ahqi(Me, ArrowGeometryFactory.CreateDimension(fva.agmg(Me).Points(DataTables.GetInt(1)).Location, fva.agmg(Me).Points(DataTables.GetInt(5)).Location, xAxis, -SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(10), CurveFactory2.Subtract(fva.agmg(Me).Points(DataTables.GetInt(1)).Location, fva.agmg(Me).Points(DataTables.GetInt(5)).Location)))
        DrawingAttributeSetter.SetText(gke.ahqk(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(fiz.afog(Me), DataTables.GetInt(2))), StringTable.sus(94560)))

        gkf.ahqm(Me, ArrowGeometryFactory.CreateDimension(fva.agmg(Me).Points(DataTables.GetInt(6)).Location, fva.agmg(Me).Points(DataTables.GetInt(7)).Location, xAxis, -SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(10), CurveFactory2.Subtract(fva.agmg(Me).Points(DataTables.GetInt(6)).Location, fva.agmg(Me).Points(DataTables.GetInt(7)).Location)))
        DrawingAttributeSetter.SetText(gkg.ahqo(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(fja.afoi(Me), DataTables.GetInt(2))), StringTable.sus(94560)))

        ' Segments link the control points of fva.agmg(Me) in the same index order as in
        ' BuildGeometry.
        gkh.ahqq(Me, CurveConverter2.ToNurbsCurve(New Line(fva.agmg(Me).Points(DataTables.GetInt(1)).Location, fva.agmg(Me).Points(DataTables.GetInt(5)).Location)))
        gki.ahqs(Me, CurveConverter2.ToNurbsCurve(New Line(fva.agmg(Me).Points(DataTables.GetInt(5)).Location, fva.agmg(Me).Points(DataTables.GetInt(6)).Location)))
        gkj.ahqu(Me, CurveConverter2.ToNurbsCurve(New Line(fva.agmg(Me).Points(DataTables.GetInt(6)).Location, fva.agmg(Me).Points(DataTables.GetInt(7)).Location)))
        gkk.ahqw(Me, ArrowGeometryFactory.CreateDimension(fva.agmg(Me).Points(DataTables.GetInt(4)).Location, fva.agmg(Me).Points(DataTables.GetInt(1)).Location, xAxis, -SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(10), CurveFactory2.Subtract(fva.agmg(Me).Points(DataTables.GetInt(4)).Location, fva.agmg(Me).Points(DataTables.GetInt(1)).Location)))
        DrawingAttributeSetter.SetText(gkl.ahqy(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(fjb.afok(Me), DataTables.GetInt(2))), StringTable.sus(94560)))
        gkm.ahra(Me, ArrowGeometryFactory.CreateDimension(fva.agmg(Me).Points(DataTables.GetInt(0)).Location, fva.agmg(Me).Points(DataTables.GetInt(2)).Location, xAxis, -SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(10), CurveFactory2.Subtract(fva.agmg(Me).Points(DataTables.GetInt(0)).Location, fva.agmg(Me).Points(DataTables.GetInt(2)).Location)))
        DrawingAttributeSetter.SetText(gkn.ahrc(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(fjc.afom(Me), DataTables.GetInt(2))), StringTable.sus(94560)))
        gko.ahre(Me, CurveConverter2.ToNurbsCurve(New Line(fva.agmg(Me).Points(DataTables.GetInt(0)).Location, fva.agmg(Me).Points(DataTables.GetInt(2)).Location)))
        gkp.ahrg(Me, CurveConverter2.ToNurbsCurve(New Line(fva.agmg(Me).Points(DataTables.GetInt(2)).Location, fva.agmg(Me).Points(DataTables.GetInt(4)).Location)))
        gkq.ahri(Me, CurveConverter2.ToNurbsCurve(New Line(fva.agmg(Me).Points(DataTables.GetInt(4)).Location, fva.agmg(Me).Points(DataTables.GetInt(1)).Location)))

        ' Same fixpoint handling using ftg.agis and fqw.agdy, with the label suffix
        ' StringTable.sus(94566).
        If ftg.agis(Me) = DataTables.GetDouble(13) Then fqw.agdy(Me, DataTables.GetDouble(16))
        gkr.ahrk(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(fva.agmg(Me)), xAxis, yAxis, SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(16), ftg.agis(Me), SingletonHolder468.GetLength(lastrec) / DataTables.GetDouble(23)))
        'GetFixpoint
        If ftg.agis(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(gks.ahrm(Me), TextFormatter3.Concat(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(94566)))
        Else    'Add Dimensions
            DrawingAttributeSetter.SetText(gks.ahrm(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(ftg.agis(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(94566)))
        End If

        ' At the start point, fth.agiu(Me) is negated in the dimension but not in the label. The
        ' dimension and its text go through SingletonSlot001.ahro and SingletonSlot002.ahrq.
        If fth.agiu(Me) = DataTables.GetDouble(13) Then fqx.agea(Me, DataTables.GetDouble(16))
        SingletonSlot001.ahro(Me, DimensionFactory.aham(PointReader.GetStartPoint(fva.agmg(Me)), xAxis, VectorUnitizer.upz(yAxis), SingletonHolder468.GetLength(lastrec) * DataTables.GetDouble(16), -fth.agiu(Me), SingletonHolder468.GetLength(lastrec) / DataTables.GetDouble(23)))
        'GetFixpoint
        If fth.agiu(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonSlot002.ahrq(Me), TextFormatter3.Concat(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(94566)))
        Else    'Add Dimensions
            DrawingAttributeSetter.SetText(SingletonSlot002.ahrq(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(fth.agiu(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(94566)))
        End If

    End Function

End Class
