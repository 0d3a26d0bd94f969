Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Collections
Imports Rhino.DocObjects
Partial Public Class Insert
    ''' <summary>
    ''' No path assigns the function result, so it always returns the Boolean default False. The doc
    ''' argument is not read.
    ''' </summary>
    Friend Function BuildGeometry(ByVal doc As RhinoDoc) As Boolean
        Dim plane As Plane = New Plane(fud.agkm(Me))

        ' The axes are read once so every arc and dimension in this routine shares one frame.
        Dim xAxis As Vector3d = FrameVectorCalc.ufd(plane)
        Dim yAxis As Vector3d = PlaneAxisGetter.Normal(plane)
        Dim zAxis As Vector3d = NormalCalc.wjc(plane)

        ' lastrec is read once here and reused for every offset below, so all arcs and dimensions
        ' use the same scale.
        Dim lastrec As Last = SingletonHolder456.szq(SingletonHolder455.szo())

        ' When this test fails, neither fdq.afdo call runs, and no solid is stored for the insert
        ' in this call.
        If FlagEvaluator.xfm(BrepSelector.abcm(SingletonHolder476.tbe(SingletonHolder455.szo())), CBool(DataTables.GetInt(2)), CBool(DataTables.GetInt(0))) Then
            If ConditionCheck.adjm(SingletonHolder456.szq(SingletonHolder455.szo())) Then
                If BrepLookup.ahaw(Me) IsNot Nothing Then
                    ' The array has room for DataTables.GetInt(2) entries, but only the slot at
                    ' GetInt(0) is filled. Any other slot reaches the joiner as Nothing.
                    Dim breps As Brep() = New Brep(DataTables.GetInt(2) - 1) {}
                    breps(DataTables.GetInt(0)) = BrepLookup.ahaw(Me)
                    fdq.afdo(Me, BrepJoiner2.ahay(breps, plane))
                Else
                    ' With no source brep, the result of EmptyBrepSource.xsc() is stored instead,
                    ' so every path inside the outer test writes a value.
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

        ' The intersection must yield entries at both indices read below. The count is not checked
        ' before they are read.
        Dim row As Rhino.Geometry.Intersect.CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.usd(lastrec), plane, DataTables.GetDouble(16))

        Dim lineStartPoint As Point3d
        Dim lineEndPoint As Point3d
        ' The hit with the strictly larger Y becomes lineStartPoint. For Y values 12 and 5 the
        ' first hit starts the line; on a tie the hit at index GetInt(2) starts it.
        If PointYReader2.tjm(IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(0)))) > PointYReader2.tjm(IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(2)))) Then
            lineStartPoint = IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(0)))
            lineEndPoint = IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(2)))
        Else
            lineStartPoint = IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(2)))
            lineEndPoint = IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(0)))
        End If

        ' Both ends get the same vector from the plane normal and ProfileSource.affw(Me), so the
        ' segment keeps its direction and length and only changes position.
        lineStartPoint = PointProjector.agxi(VectorScaler3.ubx(ProfileSource.affw(Me), NormalCalc.wjc(plane)), lineStartPoint)
        lineEndPoint = PointProjector.agxi(VectorScaler3.ubx(ProfileSource.affw(Me), NormalCalc.wjc(plane)), lineEndPoint)

        Dim endLine As New Line(lineStartPoint, lineEndPoint)

        Dim nc As NurbsCurve = CurveConverter2.tkc(endLine)

        Dim vertexPointA As Point3d = IntersectionPointReader.upn(CurveIntersectionAccess.upl(CurveIntersector.uzn(SweepSource.agmy(Me), fuy.agmc(Me), DataTables.GetDouble(21), DataTables.GetDouble(14)), DataTables.GetInt(0)))
        ' t1 starts at 0. If uah leaves it unchanged, ProjectCenter is the curve point at
        ' parameter 0.
        Dim t1 As Double
        CurveParameterFinder.uah(nc, vertexPointA, t1)
        Dim ProjectCenter As Point3d = CurvePointEvaluator.uaj(nc, t1)

        Dim circle As LinearDimension = ArrowGeometryFactory.aezy(ProjectCenter, vertexPointA, xAxis, DataTables.GetDouble(13), zAxis)

        giv.ahns(Me, circle)
        ' Each label is rounded by SingletonHolder464.tag with the same GetInt(2) argument, so all
        ' labels in this routine share one rounding.
        DrawingAttributeSetter.afaa(giw.ahnu(Me), NumberFormatter.ufj(SingletonHolder464.tag(frs.agfq(Me), DataTables.GetInt(2))))

        ' circle_x1_plus and circle_x2_minus use the same magnitude with opposite signs, so the
        ' two arcs lie on opposite sides. A product of 10 gives +10 here and -10 below.
        Dim circle_x1_plus As LinearDimension = ArrowGeometryFactory.aezy(AnchorPointReader.tji(fuy.agmc(Me)), lineStartPoint, xAxis, SingletonHolder468.tao(lastrec) * DataTables.GetDouble(263), zAxis)
        gix.ahnw(Me, circle_x1_plus)
        DrawingAttributeSetter.afaa(giy.ahny(Me), NumberFormatter.ufj(SingletonHolder464.tag(ftd.agim(Me), DataTables.GetInt(2))))

        Dim circle_x2_minus As LinearDimension = ArrowGeometryFactory.aezy(PointReader.uqj(fuy.agmc(Me)), lineEndPoint, xAxis, -SingletonHolder468.tao(lastrec) * DataTables.GetDouble(263), zAxis)
        giz.ahoa(Me, circle_x2_minus)
        DrawingAttributeSetter.afaa(gja.ahoc(Me), NumberFormatter.ufj(SingletonHolder464.tag(fte.agio(Me), DataTables.GetInt(2))))

        ' hier fehl noch kein Kreis oder so
        Dim vertexPointB As Point3d = IntersectionPointReader.upn(CurveIntersectionAccess.upl(CurvePlaneIntersector.Intersect(CurveConverter2.tkc(New Line(DataTables.GetDouble(51), DataTables.GetDouble(13), CoordinateZ.tjo(vertexPointA), DataTables.GetDouble(20), DataTables.GetDouble(13), CoordinateZ.tjo(vertexPointA))), plane, DataTables.GetDouble(16)), DataTables.GetInt(0)))
        ' vertexPointB is the first crossing of the plane by a line held at the Y of GetDouble(13)
        ' and the Z of vertexPointA. The line has to cross the plane within the GetDouble(16)
        ' tolerance. Unlike the x arcs, this arc takes yAxis as its last argument.
        Dim circle_y1_plus As LinearDimension = ArrowGeometryFactory.aezy(vertexPointA, vertexPointB, xAxis, SingletonHolder468.tao(lastrec) * DataTables.GetDouble(92), yAxis)
        gjb.ahoe(Me, circle_y1_plus)
        DrawingAttributeSetter.afaa(gjc.ahog(Me), NumberFormatter.ufj(SingletonHolder464.tag(ftf.agiq(Me), DataTables.GetInt(2))))

        ' The last argument is built from the same two outline points as the arc. Each mark
        ' therefore follows its own segment, while the negative offset keeps all such marks on one
        ' side.
        gjd.ahoi(Me, ArrowGeometryFactory.aezy(fuy.agmc(Me).Points(DataTables.GetInt(1)).Location, fuy.agmc(Me).Points(DataTables.GetInt(5)).Location, xAxis, -SingletonHolder468.tao(lastrec) * DataTables.GetDouble(10), CurveFactory2.ucb(fuy.agmc(Me).Points(DataTables.GetInt(1)).Location, fuy.agmc(Me).Points(DataTables.GetInt(5)).Location)))
        ' The StringTable.sus(94793) text is appended after the rounded value, and the alternate
        ' routine uses 94560 in the same place.
        DrawingAttributeSetter.afaa(gje.ahok(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(fin.afni(Me), DataTables.GetInt(2))), StringTable.sus(94793)))

        gjf.ahom(Me, ArrowGeometryFactory.aezy(fuy.agmc(Me).Points(DataTables.GetInt(6)).Location, fuy.agmc(Me).Points(DataTables.GetInt(7)).Location, xAxis, -SingletonHolder468.tao(lastrec) * DataTables.GetDouble(10), CurveFactory2.ucb(fuy.agmc(Me).Points(DataTables.GetInt(6)).Location, fuy.agmc(Me).Points(DataTables.GetInt(7)).Location)))
        DrawingAttributeSetter.afaa(gjg.ahoo(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(fio.afnk(Me), DataTables.GetInt(2))), StringTable.sus(94793)))

        ' The edge lines form two chains over the outline points: GetInt(1), GetInt(5), GetInt(6),
        ' GetInt(7) here, and GetInt(0), GetInt(2), GetInt(4), GetInt(1) further down. Both chains
        ' touch the GetInt(1) point. The outline must hold a point at the largest index used.
        gjh.ahoq(Me, CurveConverter2.tkc(New Line(fuy.agmc(Me).Points(DataTables.GetInt(1)).Location, fuy.agmc(Me).Points(DataTables.GetInt(5)).Location)))
        gji.ahos(Me, CurveConverter2.tkc(New Line(fuy.agmc(Me).Points(DataTables.GetInt(5)).Location, fuy.agmc(Me).Points(DataTables.GetInt(6)).Location)))
        gjj.ahou(Me, CurveConverter2.tkc(New Line(fuy.agmc(Me).Points(DataTables.GetInt(6)).Location, fuy.agmc(Me).Points(DataTables.GetInt(7)).Location)))
        gjk.ahow(Me, ArrowGeometryFactory.aezy(fuy.agmc(Me).Points(DataTables.GetInt(4)).Location, fuy.agmc(Me).Points(DataTables.GetInt(1)).Location, xAxis, -SingletonHolder468.tao(lastrec) * DataTables.GetDouble(10), CurveFactory2.ucb(fuy.agmc(Me).Points(DataTables.GetInt(4)).Location, fuy.agmc(Me).Points(DataTables.GetInt(1)).Location)))
        DrawingAttributeSetter.afaa(gjl.ahoy(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(fip.afnm(Me), DataTables.GetInt(2))), StringTable.sus(94793)))
        gjm.ahpa(Me, ArrowGeometryFactory.aezy(fuy.agmc(Me).Points(DataTables.GetInt(0)).Location, fuy.agmc(Me).Points(DataTables.GetInt(2)).Location, xAxis, -SingletonHolder468.tao(lastrec) * DataTables.GetDouble(10), CurveFactory2.ucb(fuy.agmc(Me).Points(DataTables.GetInt(0)).Location, fuy.agmc(Me).Points(DataTables.GetInt(2)).Location)))
        DrawingAttributeSetter.afaa(gjn.ahpc(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(fiq.afno(Me), DataTables.GetInt(2))), StringTable.sus(94793)))
        gjo.ahpe(Me, CurveConverter2.tkc(New Line(fuy.agmc(Me).Points(DataTables.GetInt(0)).Location, fuy.agmc(Me).Points(DataTables.GetInt(2)).Location)))
        gjp.ahpg(Me, CurveConverter2.tkc(New Line(fuy.agmc(Me).Points(DataTables.GetInt(2)).Location, fuy.agmc(Me).Points(DataTables.GetInt(4)).Location)))
        gjq.ahpi(Me, CurveConverter2.tkc(New Line(fuy.agmc(Me).Points(DataTables.GetInt(4)).Location, fuy.agmc(Me).Points(DataTables.GetInt(1)).Location)))

        ' This replacement has to run before ftb.agii(Me) is read for the dimension and for the
        ' label test. If it moved after them, a GetDouble(13) value would reach both unchanged.
        If ftb.agii(Me) = DataTables.GetDouble(13) Then fqm.agde(Me, DataTables.GetDouble(16))
        ' The offset is tao(lastrec) times GetDouble(16), and the last argument is tao(lastrec)
        ' divided by GetDouble(23). Both scale with lastrec, so the marks grow with it.
        gjr.ahpk(Me, DimensionFactory.aham(AnchorPointReader.tji(fuy.agmc(Me)), xAxis, yAxis, SingletonHolder468.tao(lastrec) * DataTables.GetDouble(16), ftb.agii(Me), SingletonHolder468.tao(lastrec) / DataTables.GetDouble(23)))
        'GetFixpoint
        If ftb.agii(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.afaa(gjs.ahpm(Me), TextFormatter3.uvn(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(94799)))
        Else    'Add Dimensions
            DrawingAttributeSetter.afaa(gjs.ahpm(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(ftb.agii(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(94799)))
        End If

        If ftc.agik(Me) = DataTables.GetDouble(13) Then fqn.agdg(Me, DataTables.GetDouble(16))
        ' The value is negated only for the geometry, so this mark extends the other way along the
        ' unitized yAxis. The label at the branches below still uses the unnegated ftc.agik(Me),
        ' so it shows the same sign as the first mark.
        gjt.ahpo(Me, DimensionFactory.aham(PointReader.uqj(fuy.agmc(Me)), xAxis, VectorUnitizer.upz(yAxis), SingletonHolder468.tao(lastrec) * DataTables.GetDouble(16), -ftc.agik(Me), SingletonHolder468.tao(lastrec) / DataTables.GetDouble(23)))
        'GetFixpoint
        If ftc.agik(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.afaa(gju.ahpq(Me), TextFormatter3.uvn(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(94799)))
        Else    'Add Dimensions
            DrawingAttributeSetter.afaa(gju.ahpq(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(ftc.agik(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(94799)))
        End If

    End Function
    ''' <summary>
    ''' Mirrors BuildGeometry step for step. Only the plane source (fue.agko), the outline
    ''' (fva.agmg), the stored targets and the label suffixes 94560/94566 differ, so a change to one
    ''' routine usually belongs in both.
    ''' </summary>
    Friend Function BuildAlternateGeometry(ByVal doc As RhinoDoc) As Boolean
        Dim plane As Plane = New Plane(fue.agko(Me))

        Dim xAxis As Vector3d = FrameVectorCalc.ufd(plane)
        Dim yAxis As Vector3d = PlaneAxisGetter.Normal(plane)
        Dim zAxis As Vector3d = NormalCalc.wjc(plane)

        Dim lastrec As Last = SingletonHolder456.szq(SingletonHolder455.szo())

        If FlagEvaluator.xfm(BrepSelector.abcm(SingletonHolder476.tbe(SingletonHolder455.szo())), CBool(DataTables.GetInt(2)), CBool(DataTables.GetInt(0))) Then
            If ConditionCheck.adjm(SingletonHolder456.szq(SingletonHolder455.szo())) Then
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

        Dim row As Rhino.Geometry.Intersect.CurveIntersections = CurvePlaneIntersector.Intersect(CurveCollector.usd(lastrec), plane, DataTables.GetDouble(16))

        Dim lineStartPoint As Point3d
        Dim lineEndPoint As Point3d
        If PointYReader2.tjm(IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(0)))) > PointYReader2.tjm(IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(2)))) Then
            lineStartPoint = IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(0)))
            lineEndPoint = IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(2)))
        Else
            lineStartPoint = IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(2)))
            lineEndPoint = IntersectionPointReader.upn(CurveIntersectionAccess.upl(row, DataTables.GetInt(0)))
        End If

        lineStartPoint = PointProjector.agxi(VectorScaler3.ubx(ProfileSource.affw(Me), NormalCalc.wjc(plane)), lineStartPoint)
        lineEndPoint = PointProjector.agxi(VectorScaler3.ubx(ProfileSource.affw(Me), NormalCalc.wjc(plane)), lineEndPoint)

        Dim endLine As New Line(lineStartPoint, lineEndPoint)

        Dim nc As NurbsCurve = CurveConverter2.tkc(endLine)

        Dim vertexPointA As Point3d = IntersectionPointReader.upn(CurveIntersectionAccess.upl(CurveIntersector.uzn(SweepSource.agmy(Me), fva.agmg(Me), DataTables.GetDouble(21), DataTables.GetDouble(14)), DataTables.GetInt(0)))
        Dim t1 As Double
        CurveParameterFinder.uah(nc, vertexPointA, t1)
        Dim ProjectCenter As Point3d = CurvePointEvaluator.uaj(nc, t1)

        Dim circle As LinearDimension = ArrowGeometryFactory.aezy(ProjectCenter, vertexPointA, xAxis, DataTables.GetDouble(13), zAxis)

        gjv.ahps(Me, circle)
        DrawingAttributeSetter.afaa(gjw.ahpu(Me), NumberFormatter.ufj(SingletonHolder464.tag(frt.agfs(Me), DataTables.GetInt(2))))

        Dim circle_x1_plus As LinearDimension = ArrowGeometryFactory.aezy(AnchorPointReader.tji(fva.agmg(Me)), lineStartPoint, xAxis, SingletonHolder468.tao(lastrec) * DataTables.GetDouble(263), zAxis)
        gjx.ahpw(Me, circle_x1_plus)
        DrawingAttributeSetter.afaa(gjy.ahpy(Me), NumberFormatter.ufj(SingletonHolder464.tag(fti.agiw(Me), DataTables.GetInt(2))))

        Dim circle_x2_minus As LinearDimension = ArrowGeometryFactory.aezy(PointReader.uqj(fva.agmg(Me)), lineEndPoint, xAxis, -SingletonHolder468.tao(lastrec) * DataTables.GetDouble(263), zAxis)
        gjz.ahqa(Me, circle_x2_minus)
        DrawingAttributeSetter.afaa(gka.ahqc(Me), NumberFormatter.ufj(SingletonHolder464.tag(ftj.agiy(Me), DataTables.GetInt(2))))

        ' hier fehl noch kein Kreis oder so
        Dim vertexPointB As Point3d = IntersectionPointReader.upn(CurveIntersectionAccess.upl(CurvePlaneIntersector.Intersect(CurveConverter2.tkc(New Line(DataTables.GetDouble(51), DataTables.GetDouble(13), CoordinateZ.tjo(vertexPointA), DataTables.GetDouble(20), DataTables.GetDouble(13), CoordinateZ.tjo(vertexPointA))), plane, DataTables.GetDouble(16)), DataTables.GetInt(0)))
        Dim circle_y1_plus As LinearDimension = ArrowGeometryFactory.aezy(vertexPointA, vertexPointB, xAxis, SingletonHolder468.tao(lastrec) * DataTables.GetDouble(92), yAxis)
        gkb.ahqe(Me, circle_y1_plus)
        DrawingAttributeSetter.afaa(gkc.ahqg(Me), NumberFormatter.ufj(SingletonHolder464.tag(ftk.agja(Me), DataTables.GetInt(2))))

        gkd.ahqi(Me, ArrowGeometryFactory.aezy(fva.agmg(Me).Points(DataTables.GetInt(1)).Location, fva.agmg(Me).Points(DataTables.GetInt(5)).Location, xAxis, -SingletonHolder468.tao(lastrec) * DataTables.GetDouble(10), CurveFactory2.ucb(fva.agmg(Me).Points(DataTables.GetInt(1)).Location, fva.agmg(Me).Points(DataTables.GetInt(5)).Location)))
        DrawingAttributeSetter.afaa(gke.ahqk(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(fiz.afog(Me), DataTables.GetInt(2))), StringTable.sus(94560)))

        gkf.ahqm(Me, ArrowGeometryFactory.aezy(fva.agmg(Me).Points(DataTables.GetInt(6)).Location, fva.agmg(Me).Points(DataTables.GetInt(7)).Location, xAxis, -SingletonHolder468.tao(lastrec) * DataTables.GetDouble(10), CurveFactory2.ucb(fva.agmg(Me).Points(DataTables.GetInt(6)).Location, fva.agmg(Me).Points(DataTables.GetInt(7)).Location)))
        DrawingAttributeSetter.afaa(gkg.ahqo(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(fja.afoi(Me), DataTables.GetInt(2))), StringTable.sus(94560)))

        gkh.ahqq(Me, CurveConverter2.tkc(New Line(fva.agmg(Me).Points(DataTables.GetInt(1)).Location, fva.agmg(Me).Points(DataTables.GetInt(5)).Location)))
        gki.ahqs(Me, CurveConverter2.tkc(New Line(fva.agmg(Me).Points(DataTables.GetInt(5)).Location, fva.agmg(Me).Points(DataTables.GetInt(6)).Location)))
        gkj.ahqu(Me, CurveConverter2.tkc(New Line(fva.agmg(Me).Points(DataTables.GetInt(6)).Location, fva.agmg(Me).Points(DataTables.GetInt(7)).Location)))
        gkk.ahqw(Me, ArrowGeometryFactory.aezy(fva.agmg(Me).Points(DataTables.GetInt(4)).Location, fva.agmg(Me).Points(DataTables.GetInt(1)).Location, xAxis, -SingletonHolder468.tao(lastrec) * DataTables.GetDouble(10), CurveFactory2.ucb(fva.agmg(Me).Points(DataTables.GetInt(4)).Location, fva.agmg(Me).Points(DataTables.GetInt(1)).Location)))
        DrawingAttributeSetter.afaa(gkl.ahqy(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(fjb.afok(Me), DataTables.GetInt(2))), StringTable.sus(94560)))
        gkm.ahra(Me, ArrowGeometryFactory.aezy(fva.agmg(Me).Points(DataTables.GetInt(0)).Location, fva.agmg(Me).Points(DataTables.GetInt(2)).Location, xAxis, -SingletonHolder468.tao(lastrec) * DataTables.GetDouble(10), CurveFactory2.ucb(fva.agmg(Me).Points(DataTables.GetInt(0)).Location, fva.agmg(Me).Points(DataTables.GetInt(2)).Location)))
        DrawingAttributeSetter.afaa(gkn.ahrc(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(fjc.afom(Me), DataTables.GetInt(2))), StringTable.sus(94560)))
        gko.ahre(Me, CurveConverter2.tkc(New Line(fva.agmg(Me).Points(DataTables.GetInt(0)).Location, fva.agmg(Me).Points(DataTables.GetInt(2)).Location)))
        gkp.ahrg(Me, CurveConverter2.tkc(New Line(fva.agmg(Me).Points(DataTables.GetInt(2)).Location, fva.agmg(Me).Points(DataTables.GetInt(4)).Location)))
        gkq.ahri(Me, CurveConverter2.tkc(New Line(fva.agmg(Me).Points(DataTables.GetInt(4)).Location, fva.agmg(Me).Points(DataTables.GetInt(1)).Location)))

        If ftg.agis(Me) = DataTables.GetDouble(13) Then fqw.agdy(Me, DataTables.GetDouble(16))
        gkr.ahrk(Me, DimensionFactory.aham(AnchorPointReader.tji(fva.agmg(Me)), xAxis, yAxis, SingletonHolder468.tao(lastrec) * DataTables.GetDouble(16), ftg.agis(Me), SingletonHolder468.tao(lastrec) / DataTables.GetDouble(23)))
        'GetFixpoint
        If ftg.agis(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.afaa(gks.ahrm(Me), TextFormatter3.uvn(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(94566)))
        Else    'Add Dimensions
            DrawingAttributeSetter.afaa(gks.ahrm(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(ftg.agis(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(94566)))
        End If

        If fth.agiu(Me) = DataTables.GetDouble(13) Then fqx.agea(Me, DataTables.GetDouble(16))
        ' The value is negated only for the geometry. The label below still uses the unnegated
        ' fth.agiu(Me).
        SingletonSlot001.ahro(Me, DimensionFactory.aham(PointReader.uqj(fva.agmg(Me)), xAxis, VectorUnitizer.upz(yAxis), SingletonHolder468.tao(lastrec) * DataTables.GetDouble(16), -fth.agiu(Me), SingletonHolder468.tao(lastrec) / DataTables.GetDouble(23)))
        'GetFixpoint
        If fth.agiu(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.afaa(SingletonSlot002.ahrq(Me), TextFormatter3.uvn(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(94566)))
        Else    'Add Dimensions
            DrawingAttributeSetter.afaa(SingletonSlot002.ahrq(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(fth.agiu(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(94566)))
        End If

    End Function

End Class
