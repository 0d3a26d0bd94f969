Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' Rebuilds the primary side's annotations. Arrows and their value labels come first, then the
    ''' style-specific angle dimension, then the curve-based angle dimension. The return value is
    ''' always Nothing.
    ''' </summary>
    Friend Function ApplyPrimaryEdits(ByVal doc As RhinoDoc) As Object
        Dim result As Object = Nothing
        Dim basePlane As Plane = kem.apey(Me)
        Dim xAxis As Vector3d = PlaneAxisGetter.Normal(basePlane)
        Dim normalVector As Vector3d = NormalCalc.wjc(basePlane)
        ' One direction vector is shared by every arrow and dimension below, so all annotations on
        ' this side use the frame of the plane from kem.apey.
        Dim direction As Vector3d = FrameVectorCalc.ufd(basePlane)

        ' Each arrow is built from one holder's point and anchor, plus the vector formed from
        ' those same two points. Its size is ScaleCalculator2.alqk(Me) times table entry 83, so
        ' every arrow resizes together when the last's scale changes.
        kiv.apnq(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder101.GetValue(Me)), AnchorPointReader.tji(Holder101.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder101.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder101.GetValue(Me))))))

        ' The label paired with the arrow just above gets the measured value, formatted with the
        ' digit count from table int 2. Each arrow/label pair follows this pattern, so a new
        ' measurement needs both lines.
        DrawingAttributeSetter.afaa(kiw.apns(Me), NumberFormatter.ufj(SingletonHolder464.tag(ius.amlk(Me), DataTables.GetInt(2))))

        kix.apnu(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder196.GetValue(Me)), AnchorPointReader.tji(Holder196.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder196.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder196.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kiy.apnw(Me), NumberFormatter.ufj(SingletonHolder464.tag(ivf.ammk(Me), DataTables.GetInt(2))))

        kiz.apny(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder202.GetValue(Me)), AnchorPointReader.tji(Holder202.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder202.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder202.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kja.apoa(Me), NumberFormatter.ufj(SingletonHolder464.tag(hju.ajpq(Me), DataTables.GetInt(2))))

        kjb.apoc(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder125.ancq(Me)), AnchorPointReader.tji(Holder125.ancq(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder125.ancq(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder125.ancq(Me))))))

        DrawingAttributeSetter.afaa(kjc.apoe(Me), NumberFormatter.ufj(SingletonHolder464.tag(TextHeightReader.amlm(Me), DataTables.GetInt(2))))

        kjd.apog(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder214.GetValue(Me)), AnchorPointReader.tji(Holder214.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder214.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder214.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kje.apoi(Me), NumberFormatter.ufj(SingletonHolder464.tag(iuv.amlq(Me), DataTables.GetInt(2))))

        kjf.apok(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder218.GetValue(Me)), AnchorPointReader.tji(Holder218.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder218.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder218.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kjg.apom(Me), NumberFormatter.ufj(SingletonHolder464.tag(iux.amlu(Me), DataTables.GetInt(2))))

        kjh.apoo(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder435.GetValue(Me)), AnchorPointReader.tji(Holder435.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder435.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder435.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kji.apoq(Me), NumberFormatter.ufj(SingletonHolder464.tag(ivd.ammg(Me), DataTables.GetInt(2))))

        kjj.apos(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder148.GetValue(Me)), AnchorPointReader.tji(Holder148.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder148.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder148.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kjk.apou(Me), NumberFormatter.ufj(SingletonHolder464.tag(itf.amik(Me), DataTables.GetInt(2))))

        kjl.apow(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder161.GetValue(Me)), AnchorPointReader.tji(Holder161.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder161.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder161.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kjm.apoy(Me), NumberFormatter.ufj(SingletonHolder464.tag(iry.amfw(Me), DataTables.GetInt(2))))

        ' Holder181 with isd.amgg, like Holder101 with ius.amlk at the top, is also used by
        ' ApplySecondaryEdits. These two measurements appear identically on both sides.
        kjn.appa(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder181.GetCurve(Me)), AnchorPointReader.tji(Holder181.GetCurve(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder181.GetCurve(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder181.GetCurve(Me))))))

        DrawingAttributeSetter.afaa(kjo.appc(Me), NumberFormatter.ufj(SingletonHolder464.tag(isd.amgg(Me), DataTables.GetInt(2))))

        ' Starts at 0, the Double default. It holds whatever CurveParameterFinder.uah leaves in
        ' it, and that is what NumberConverter.wvm receives.
        Dim curveParameter As Double

        ' The style-specific angle dimension exists only when the dimension type equals table
        ' entry 1 or table entry 53. For any other type, neither branch runs and only the final
        ' dimension is rebuilt.
        If (DimensionTypeReader.akgy(Me) = DataTables.GetDouble(1)) Then
            ' When the angle equals table entry 13, iqu.amdo is called with table entry 16 before
            ' the dimension is built. Any state it changes is therefore in place when the
            ' dimension and label read their values.
            If (ixm.amqy(Me) = DataTables.GetDouble(13)) Then
                iqu.amdo(Me, DataTables.GetDouble(16))
            End If

            ' The flag is mapped to 1 or 0 and compared with table int 0. The false case uses the
            ' x-axis of PlaneFactory2.ulr(). The true case takes its vector from Holder095's axis.
            If If(hsj.akgu(Me), 1, 0) = DataTables.GetInt(0) Then
                ' The angle is negated here. ApplySecondaryEdits passes its matching angles
                ' unnegated, which mirrors the two sides; keep both sign choices in step. The
                ' offset is table entry 49 times the last's scale.
                kjp.appe(Me, DimensionFactory.aham(AnchorPointReader.tji(Holder187.anhk(Me)), direction, PlaneAxisGetter.Normal(PlaneFactory2.ulr()), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), -ixm.amqy(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            Else
                ' This vector keeps the first and third components derived from
                ' axl.wri(Holder095.anai(Me)), with the middle component set to table entry 13.
                kjp.appe(Me, DimensionFactory.aham(AnchorPointReader.tji(Holder187.anhk(Me)), direction, New Rhino.Geometry.Vector3d(VectorAxisClassifierA.vpc(axl.wri(Holder095.anai(Me))), DataTables.GetDouble(13), VectorAxisClassifierC.uuj(axl.wri(Holder095.anai(Me)))), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), -ixm.amqy(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            End If

            ' When the angle equals table entry 16 exactly, the label shows IntFormatter's text
            ' for table int 0 instead of a scaled value. Values only close to it still go through
            ' the scaling branch.
            If (ixm.amqy(Me) = DataTables.GetDouble(16)) Then
                DrawingAttributeSetter.afaa(kjq.appg(Me), TextFormatter3.uvn(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78148)))
            Else
                ' The angle is multiplied by table entry 32, divided by table entry 31, and
                ' formatted with table int 2 digits. StringTable entry 78148 is appended; the
                ' secondary side appends 78171 instead.
                DrawingAttributeSetter.afaa(kjq.appg(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(ixm.amqy(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78148)))
            End If

        ElseIf (DimensionTypeReader.akgy(Me) = DataTables.GetDouble(53)) Then
            If (ixo.amrc(Me) = DataTables.GetDouble(13)) Then
                iqw.amds(Me, DataTables.GetDouble(16))
            End If

            If If(hsj.akgu(Me), 1, 0) = DataTables.GetInt(0) Then
                kjr.appi(Me, DimensionFactory.aham(AnchorPointReader.tji(Holder187.anhk(Me)), direction, PlaneAxisGetter.Normal(PlaneFactory2.ulr()), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), -ixo.amrc(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            Else
                kjr.appi(Me, DimensionFactory.aham(AnchorPointReader.tji(Holder187.anhk(Me)), direction, New Rhino.Geometry.Vector3d(VectorAxisClassifierA.vpc(axl.wri(Holder095.anai(Me))), DataTables.GetDouble(13), VectorAxisClassifierC.uuj(axl.wri(Holder095.anai(Me)))), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), -ixo.amrc(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            End If

            If (ixo.amrc(Me) = DataTables.GetDouble(16)) Then
                DrawingAttributeSetter.afaa(kjs.appk(Me), TextFormatter3.uvn(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78148)))
            Else
                DrawingAttributeSetter.afaa(kjs.appk(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(ixo.amrc(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78148)))
            End If
        End If

        ' This guard must run before the curve parameter lookup and dimension below, so any state
        ' ipn.amba changes is in place before they read it.
        If (iwd.amog(Me) = DataTables.GetDouble(13)) Then
            ipn.amba(Me, DataTables.GetDouble(16))
        End If

        ' The parameter is found on curve Holder084 at Holder167's point. NumberConverter.wvm
        ' receives the same curve with that parameter, and its result is passed to the dimension.
        CurveParameterFinder.uah(Holder084.GetValue(Me), PointReader.uqj(Holder167.GetValue(Me)), curveParameter)

        ' The angle is not negated here, while ApplySecondaryEdits negates its counterpart. This
        ' is the reverse of the style-specific dimension above. The offset uses table entry 25
        ' instead of 49.
        kjt.appm(Me, DimensionFactory.aham(AnchorPointReader.tji(Holder167.GetValue(Me)), direction, NumberConverter.wvm(Holder084.GetValue(Me), curveParameter), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), iwd.amog(Me), DataTables.GetDouble(25) * ScaleCalculator2.alqk(Me)))

        If (iwd.amog(Me) = DataTables.GetDouble(16)) Then
            DrawingAttributeSetter.afaa(kju.appo(Me), TextFormatter3.uvn(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78148)))
        Else
            DrawingAttributeSetter.afaa(kju.appo(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(iwd.amog(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78148)))
        End If

        Return result
    End Function

    ''' <summary>
    ''' Rebuilds the secondary side's annotations in the same order as ApplyPrimaryEdits, using this
    ''' side's plane from kjv.appq. Only the holders, angle sources, label text entry and angle
    ''' signs differ.
    ''' </summary>
    Friend Function ApplySecondaryEdits(ByVal doc As RhinoDoc) As Object
        Dim result As Object = Nothing
        Dim basePlane As Plane = kjv.appq(Me)
        Dim xAxis As Vector3d = PlaneAxisGetter.Normal(basePlane)
        Dim normalVector As Vector3d = NormalCalc.wjc(basePlane)
        Dim direction As Vector3d = FrameVectorCalc.ufd(basePlane)

        ' Holder101 with ius.amlk, and Holder181 with isd.amgg further down, are shared with the
        ' primary side. The other arrows use this side's own holders.
        kjw.apps(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder101.GetValue(Me)), AnchorPointReader.tji(Holder101.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder101.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder101.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kjx.appu(Me), NumberFormatter.ufj(SingletonHolder464.tag(ius.amlk(Me), DataTables.GetInt(2))))

        kjy.appw(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder197.GetValue(Me)), AnchorPointReader.tji(Holder197.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder197.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder197.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kjz.appy(Me), NumberFormatter.ufj(SingletonHolder464.tag(ivg.ammm(Me), DataTables.GetInt(2))))

        kka.apqa(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder204.GetValue(Me)), AnchorPointReader.tji(Holder204.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder204.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder204.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kkb.apqc(Me), NumberFormatter.ufj(SingletonHolder464.tag(hjw.ajpu(Me), DataTables.GetInt(2))))

        kkc.apqe(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder128.ancw(Me)), AnchorPointReader.tji(Holder128.ancw(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder128.ancw(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder128.ancw(Me))))))

        DrawingAttributeSetter.afaa(kkd.apqg(Me), NumberFormatter.ufj(SingletonHolder464.tag(TextWidthReader.amlo(Me), DataTables.GetInt(2))))

        kke.apqi(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder216.GetValue(Me)), AnchorPointReader.tji(Holder216.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder216.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder216.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kkf.apqk(Me), NumberFormatter.ufj(SingletonHolder464.tag(iuw.amls(Me), DataTables.GetInt(2))))

        kkg.apqm(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder222.GetValue(Me)), AnchorPointReader.tji(Holder222.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder222.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder222.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kkh.apqo(Me), NumberFormatter.ufj(SingletonHolder464.tag(iuy.amlw(Me), DataTables.GetInt(2))))

        kki.apqq(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder437.GetValue(Me)), AnchorPointReader.tji(Holder437.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder437.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder437.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kkj.apqs(Me), NumberFormatter.ufj(SingletonHolder464.tag(ive.ammi(Me), DataTables.GetInt(2))))

        kkk.apqu(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder154.anew(Me)), AnchorPointReader.tji(Holder154.anew(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder154.anew(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder154.anew(Me))))))

        DrawingAttributeSetter.afaa(kkl.apqw(Me), NumberFormatter.ufj(SingletonHolder464.tag(itj.amis(Me), DataTables.GetInt(2))))

        kkm.apqy(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder171.GetValue(Me)), AnchorPointReader.tji(Holder171.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder171.GetValue(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder171.GetValue(Me))))))

        DrawingAttributeSetter.afaa(kkn.apra(Me), NumberFormatter.ufj(SingletonHolder464.tag(isa.amga(Me), DataTables.GetInt(2))))

        kko.aprc(Me, ArrowGeometryFactory.aezy(PointReader.uqj(Holder181.GetCurve(Me)), AnchorPointReader.tji(Holder181.GetCurve(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.uan(VectorFromPointFactory.ual(AnchorPointReader.tji(Holder181.GetCurve(Me))), VectorFromPointFactory.ual(PointReader.uqj(Holder181.GetCurve(Me))))))

        DrawingAttributeSetter.afaa(kkp.apre(Me), NumberFormatter.ufj(SingletonHolder464.tag(isd.amgg(Me), DataTables.GetInt(2))))

        Dim curveParameter As Double

        If (DimensionTypeReader.akgy(Me) = DataTables.GetDouble(1)) Then
            If (ixn.amra(Me) = DataTables.GetDouble(13)) Then
                iqv.amdq(Me, DataTables.GetDouble(16))
            End If

            If If(hsj.akgu(Me), 1, 0) = DataTables.GetInt(0) Then
                ' The angle is passed unnegated, the opposite of the matching primary-side call.
                kkq.aprg(Me, DimensionFactory.aham(AnchorPointReader.tji(Holder187.anhk(Me)), direction, PlaneAxisGetter.Normal(PlaneFactory2.ulr()), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), ixn.amra(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            Else
                kkq.aprg(Me, DimensionFactory.aham(AnchorPointReader.tji(Holder187.anhk(Me)), direction, New Rhino.Geometry.Vector3d(VectorAxisClassifierA.vpc(axl.wri(Holder095.anai(Me))), DataTables.GetDouble(13), VectorAxisClassifierC.uuj(axl.wri(Holder095.anai(Me)))), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), ixn.amra(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            End If

            If (ixn.amra(Me) = DataTables.GetDouble(16)) Then
                ' StringTable entry 78171 is appended to every angle label on this side.
                DrawingAttributeSetter.afaa(kkr.apri(Me), TextFormatter3.uvn(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78171)))
            Else
                DrawingAttributeSetter.afaa(kkr.apri(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(ixn.amra(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78171)))
            End If

        ElseIf (DimensionTypeReader.akgy(Me) = DataTables.GetDouble(53)) Then
            If (ixp.amre(Me) = DataTables.GetDouble(13)) Then
                iqx.amdu(Me, DataTables.GetDouble(16))
            End If

            If If(hsj.akgu(Me), 1, 0) = DataTables.GetInt(0) Then
                kks.aprk(Me, DimensionFactory.aham(AnchorPointReader.tji(Holder187.anhk(Me)), direction, PlaneAxisGetter.Normal(PlaneFactory2.ulr()), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), ixp.amre(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            Else
                kks.aprk(Me, DimensionFactory.aham(AnchorPointReader.tji(Holder187.anhk(Me)), direction, New Rhino.Geometry.Vector3d(VectorAxisClassifierA.vpc(axl.wri(Holder095.anai(Me))), DataTables.GetDouble(13), VectorAxisClassifierC.uuj(axl.wri(Holder095.anai(Me)))), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), ixp.amre(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            End If

            If (ixp.amre(Me) = DataTables.GetDouble(16)) Then
                DrawingAttributeSetter.afaa(kkt.aprm(Me), TextFormatter3.uvn(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78171)))
            Else
                DrawingAttributeSetter.afaa(kkt.aprm(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(ixp.amre(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78171)))
            End If
        End If

        If (iwc.amoe(Me) = DataTables.GetDouble(13)) Then
            ipm.amay(Me, DataTables.GetDouble(16))
        End If

        CurveParameterFinder.uah(Holder083.GetValue(Me), PointReader.uqj(Holder177.GetValue(Me)), curveParameter)

        ' The angle is negated here, the opposite of the primary side's curve-based dimension.
        kku.apro(Me, DimensionFactory.aham(AnchorPointReader.tji(Holder177.GetValue(Me)), direction, NumberConverter.wvm(Holder083.GetValue(Me), curveParameter), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), -iwc.amoe(Me), DataTables.GetDouble(25) * ScaleCalculator2.alqk(Me)))

        If (iwc.amoe(Me) = DataTables.GetDouble(16)) Then
            DrawingAttributeSetter.afaa(kkv.aprq(Me), TextFormatter3.uvn(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78171)))
        Else
            DrawingAttributeSetter.afaa(kkv.aprq(Me), TextFormatter3.uvn(NumberFormatter.ufj(SingletonHolder464.tag(iwc.amoe(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78171)))
        End If

        Return result
    End Function

End Class
