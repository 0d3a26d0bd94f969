' Rebuilds two matching sets of dimension annotations on a Last and writes a label text for each
' dimension, one set per method. Each method takes a plane from its own source (kem.apey or
' kjv.appq) and derives one direction vector from it. Every dimension the method builds uses that
' vector. Ten aligned dimensions are made from the start and end points of ten holder curves and
' stored through their setters, each followed by a rounded-number label. Then one branch-selected
' dimension, if the type matches, and one closest-point dimension are built through
' DimensionFactory.aham, each with a suffixed label.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' Builds the primary set. ApplySecondaryEdits repeats these steps with other holders, getters
    ''' and setters, but shares the Holder101 and Holder181 sources and flips the sign of the aham
    ''' value arguments.
    ''' </summary>
    Friend Function ApplyPrimaryEdits(ByVal doc As RhinoDoc) As Object
        Dim result As Object = Nothing
        ' Every dimension in this method takes its direction from this plane, so changing the
        ' plane source reorients all of them together.
        Dim basePlane As Plane = kem.apey(Me)
        Dim xAxis As Vector3d = PlaneAxisGetter.Normal(basePlane)
        Dim normalVector As Vector3d = NormalCalc.GetYAxis(basePlane)
        ' Computed once and passed unchanged to each CreateDimension and aham call below.
        Dim direction As Vector3d = FrameVectorCalc.ufd(basePlane)

        ' Each aligned dimension takes five inputs from one holder: its start point, its end
        ' point, the shared direction, an offset of ScaleCalculator2.alqk times table double 83,
        ' and the end-minus-start vector made by turning both points into vectors.
        ' Holder101.GetValue is evaluated four times. If it returned different geometry between
        ' calls, the points and the vector would not agree.
        kiv.apnq(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder101.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder101.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder101.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder101.GetValue(Me))))))

        ' The label value comes from its own getter, not from the distance between the holder
        ' points. ius.amlk is passed to SingletonHolder464.Round with table int 2 and then turned
        ' into text, so the label and the drawn length can differ if those two sources diverge.
        DrawingAttributeSetter.SetText(kiw.apns(Me), NumberFormatter.ToText(SingletonHolder464.Round(ius.amlk(Me), DataTables.GetInt(2))))

        ' Same pattern with Holder196. The offset argument is identical for all ten aligned
        ' dimensions in this method.
        kix.apnu(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder196.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder196.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder196.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder196.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kiy.apnw(Me), NumberFormatter.ToText(SingletonHolder464.Round(ivf.ammk(Me), DataTables.GetInt(2))))

        kiz.apny(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder202.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder202.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder202.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder202.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kja.apoa(Me), NumberFormatter.ToText(SingletonHolder464.Round(hju.ajpq(Me), DataTables.GetInt(2))))

        ' Holder125 is read through ancq rather than GetValue. Its points feed the dimension
        ' exactly as in the other pairs.
        kjb.apoc(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder125.ancq(Me)), AnchorPointReader.GetEndPoint(Holder125.ancq(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder125.ancq(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder125.ancq(Me))))))

        ' This label takes its value from TextHeightReader.amlm.
        DrawingAttributeSetter.SetText(kjc.apoe(Me), NumberFormatter.ToText(SingletonHolder464.Round(TextHeightReader.amlm(Me), DataTables.GetInt(2))))

        kjd.apog(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder214.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder214.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder214.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder214.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kje.apoi(Me), NumberFormatter.ToText(SingletonHolder464.Round(iuv.amlq(Me), DataTables.GetInt(2))))

        kjf.apok(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder218.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder218.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder218.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder218.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kjg.apom(Me), NumberFormatter.ToText(SingletonHolder464.Round(iux.amlu(Me), DataTables.GetInt(2))))

        kjh.apoo(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder435.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder435.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder435.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder435.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kji.apoq(Me), NumberFormatter.ToText(SingletonHolder464.Round(ivd.ammg(Me), DataTables.GetInt(2))))

        kjj.apos(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder148.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder148.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder148.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder148.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kjk.apou(Me), NumberFormatter.ToText(SingletonHolder464.Round(itf.amik(Me), DataTables.GetInt(2))))

        kjl.apow(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder161.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder161.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder161.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder161.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kjm.apoy(Me), NumberFormatter.ToText(SingletonHolder464.Round(iry.amfw(Me), DataTables.GetInt(2))))

        ' Holder181 supplies a curve through GetCurve. This holder and the label source isd.amgg
        ' are also used by ApplySecondaryEdits, so both sets measure and label the same thing
        ' here.
        kjn.appa(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder181.GetCurve(Me)), AnchorPointReader.GetEndPoint(Holder181.GetCurve(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder181.GetCurve(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder181.GetCurve(Me))))))

        DrawingAttributeSetter.SetText(kjo.appc(Me), NumberFormatter.ToText(SingletonHolder464.Round(isd.amgg(Me), DataTables.GetInt(2))))

        ' Starts at 0, the Double default. It holds whatever CurveParameterFinder.ClosestPoint leaves in
        ' it, and that is what NumberConverter.wvm receives.
        Dim curveParameter As Double

        ' Only table doubles 1 and 53 select a branch. For any other akgy value both branches are
        ' skipped, so the kjp, kjq, kjr and kjs setters are not called at all during this run.
        If (DimensionTypeReader.akgy(Me) = DataTables.GetDouble(1)) Then
            ' A value equal to table double 13 is replaced through iqu.amdo with table double 16.
            ' ixm.amqy is read again afterwards rather than cached, so any change made by the
            ' setter reaches the dimension and the label.
            If (ixm.amqy(Me) = DataTables.GetDouble(13)) Then
                iqu.amdo(Me, DataTables.GetDouble(16))
            End If

            ' The flag is mapped to 1 or 0 and compared with table int 0. The false case uses the
            ' x-axis of PlaneFactory2.WorldXY(). The true case takes its vector from Holder095's axis.
            If If(hsj.akgu(Me), 1, 0) = DataTables.GetInt(0) Then
                ' The arguments to aham are: the end point of Holder187.anhk as anchor, the shared
                ' direction, a reference vector, scale times table double 16, the negated value,
                ' and table double 49 times scale. The secondary method passes its counterpart
                ' value without negation.
                kjp.appe(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(Holder187.anhk(Me)), direction, PlaneAxisGetter.Normal(PlaneFactory2.WorldXY()), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), -ixm.amqy(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            Else
                ' The reference vector is built component by component. Its x comes from
                ' VectorAxisClassifierA.vpc and its z from VectorAxisClassifierC.uuj, both applied
                ' to axl.wri of Holder095.anai, while y is fixed at table double 13.
                kjp.appe(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(Holder187.anhk(Me)), direction, New Rhino.Geometry.Vector3d(VectorAxisClassifierA.vpc(axl.wri(Holder095.anai(Me))), DataTables.GetDouble(13), VectorAxisClassifierC.uuj(axl.wri(Holder095.anai(Me)))), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), -ixm.amqy(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            End If

            ' When the value equals table double 16, the label skips rounding and shows table int
            ' 0 through IntFormatter.uvl. Table double 16 is also the value the replacement step
            ' writes.
            If (ixm.amqy(Me) = DataTables.GetDouble(16)) Then
                DrawingAttributeSetter.SetText(kjq.appg(Me), TextFormatter3.Concat(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78148)))
            Else
                ' Otherwise the value is multiplied by table double 32, then divided by table
                ' double 31, rounded with table int 2, and followed by string 78148. All labels in
                ' this method that carry a suffix use that one string.
                DrawingAttributeSetter.SetText(kjq.appg(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(ixm.amqy(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78148)))
            End If

        ElseIf (DimensionTypeReader.akgy(Me) = DataTables.GetDouble(53)) Then
            ' Mirrors the first branch using ixo.amrc, iqw.amds and the kjr/kjs setters. This test
            ' is reached only when the first test failed, so at most one branch runs per call.
            If (ixo.amrc(Me) = DataTables.GetDouble(13)) Then
                iqw.amds(Me, DataTables.GetDouble(16))
            End If

            If If(hsj.akgu(Me), 1, 0) = DataTables.GetInt(0) Then
                ' As in the first branch, the value goes in negated, with the same anchor, scale
                ' factors and table double 49 offset.
                kjr.appi(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(Holder187.anhk(Me)), direction, PlaneAxisGetter.Normal(PlaneFactory2.WorldXY()), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), -ixo.amrc(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            Else
                kjr.appi(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(Holder187.anhk(Me)), direction, New Rhino.Geometry.Vector3d(VectorAxisClassifierA.vpc(axl.wri(Holder095.anai(Me))), DataTables.GetDouble(13), VectorAxisClassifierC.uuj(axl.wri(Holder095.anai(Me)))), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), -ixo.amrc(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            End If

            ' The same zero-label rule applies: an exact match with table double 16 shows table
            ' int 0 instead of a rounded product.
            If (ixo.amrc(Me) = DataTables.GetDouble(16)) Then
                DrawingAttributeSetter.SetText(kjs.appk(Me), TextFormatter3.Concat(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78148)))
            Else
                DrawingAttributeSetter.SetText(kjs.appk(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(ixo.amrc(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78148)))
            End If
        End If

        ' Unlike the branch dimensions, this closest-point dimension is built on every call, after
        ' its own table double 13 replacement through ipn.amba.
        If (iwd.amog(Me) = DataTables.GetDouble(13)) Then
            ipn.amba(Me, DataTables.GetDouble(16))
        End If

        ' This call must come before the next statement, because aham reads curveParameter there.
        ' It finds the point on Holder084's value nearest to the start point of Holder167's value.
        CurveParameterFinder.ClosestPoint(Holder084.GetValue(Me), PointReader.GetStartPoint(Holder167.GetValue(Me)), curveParameter)

        ' The anchor is Holder167's end point, while the parameter came from its start point.
        ' NumberConverter.wvm turns Holder084 and that parameter into the reference vector.
        ' iwd.amog is passed unnegated, and the offset uses table double 25 instead of 49.
        kjt.appm(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(Holder167.GetValue(Me)), direction, NumberConverter.wvm(Holder084.GetValue(Me), curveParameter), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), iwd.amog(Me), DataTables.GetDouble(25) * ScaleCalculator2.alqk(Me)))

        ' The label follows the same two-way rule as the branch labels, with suffix string 78148.
        If (iwd.amog(Me) = DataTables.GetDouble(16)) Then
            DrawingAttributeSetter.SetText(kju.appo(Me), TextFormatter3.Concat(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78148)))
        Else
            DrawingAttributeSetter.SetText(kju.appo(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(iwd.amog(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78148)))
        End If

        Return result
    End Function

    ''' <summary>
    ''' Builds the secondary set with the same step order as ApplyPrimaryEdits. The differences are:
    ''' the plane comes from kjv.appq, eight of the ten aligned pairs use different holders and
    ''' value getters, the labels end in string 78171, and the signs of the aham value arguments are
    ''' flipped.
    ''' </summary>
    Friend Function ApplySecondaryEdits(ByVal doc As RhinoDoc) As Object
        Dim result As Object = Nothing
        ' The direction below comes from this plane, so the secondary dimensions can be oriented
        ' independently of the primary ones.
        Dim basePlane As Plane = kjv.appq(Me)
        Dim xAxis As Vector3d = PlaneAxisGetter.Normal(basePlane)
        Dim normalVector As Vector3d = NormalCalc.GetYAxis(basePlane)
        Dim direction As Vector3d = FrameVectorCalc.ufd(basePlane)

        ' Holder101 and ius.amlk are the same sources as the first primary pair, so kjw and kjx
        ' measure and label the same thing as kiv and kiw, apart from the direction.
        kjw.apps(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder101.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder101.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder101.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder101.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kjx.appu(Me), NumberFormatter.ToText(SingletonHolder464.Round(ius.amlk(Me), DataTables.GetInt(2))))

        ' Holder197 and ivg.ammm take the place of the primary set's Holder196 and ivf.ammk.
        kjy.appw(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder197.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder197.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder197.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder197.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kjz.appy(Me), NumberFormatter.ToText(SingletonHolder464.Round(ivg.ammm(Me), DataTables.GetInt(2))))

        kka.apqa(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder204.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder204.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder204.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder204.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kkb.apqc(Me), NumberFormatter.ToText(SingletonHolder464.Round(hjw.ajpu(Me), DataTables.GetInt(2))))

        ' Holder128 is read through ancw. Its label takes its value from TextWidthReader.amlo,
        ' where the primary set uses TextHeightReader.amlm.
        kkc.apqe(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder128.ancw(Me)), AnchorPointReader.GetEndPoint(Holder128.ancw(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder128.ancw(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder128.ancw(Me))))))

        DrawingAttributeSetter.SetText(kkd.apqg(Me), NumberFormatter.ToText(SingletonHolder464.Round(TextWidthReader.amlo(Me), DataTables.GetInt(2))))

        kke.apqi(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder216.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder216.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder216.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder216.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kkf.apqk(Me), NumberFormatter.ToText(SingletonHolder464.Round(iuw.amls(Me), DataTables.GetInt(2))))

        kkg.apqm(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder222.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder222.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder222.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder222.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kkh.apqo(Me), NumberFormatter.ToText(SingletonHolder464.Round(iuy.amlw(Me), DataTables.GetInt(2))))

        kki.apqq(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder437.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder437.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder437.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder437.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kkj.apqs(Me), NumberFormatter.ToText(SingletonHolder464.Round(ive.ammi(Me), DataTables.GetInt(2))))

        ' Holder154 is read through anew, while the other holders in this run use GetValue.
        kkk.apqu(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder154.anew(Me)), AnchorPointReader.GetEndPoint(Holder154.anew(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder154.anew(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder154.anew(Me))))))

        DrawingAttributeSetter.SetText(kkl.apqw(Me), NumberFormatter.ToText(SingletonHolder464.Round(itj.amis(Me), DataTables.GetInt(2))))

        kkm.apqy(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder171.GetValue(Me)), AnchorPointReader.GetEndPoint(Holder171.GetValue(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder171.GetValue(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder171.GetValue(Me))))))

        DrawingAttributeSetter.SetText(kkn.apra(Me), NumberFormatter.ToText(SingletonHolder464.Round(isa.amga(Me), DataTables.GetInt(2))))

        ' Same Holder181 curve and isd.amgg label source as the last primary pair.
        kko.aprc(Me, ArrowGeometryFactory.CreateDimension(PointReader.GetStartPoint(Holder181.GetCurve(Me)), AnchorPointReader.GetEndPoint(Holder181.GetCurve(Me)), direction, ScaleCalculator2.alqk(Me) * DataTables.GetDouble(83), VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEndPoint(Holder181.GetCurve(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStartPoint(Holder181.GetCurve(Me))))))

        DrawingAttributeSetter.SetText(kkp.apre(Me), NumberFormatter.ToText(SingletonHolder464.Round(isd.amgg(Me), DataTables.GetInt(2))))

        ' Filled by the ClosestPoint call further down before kku's dimension reads it. The branch
        ' code in between does not use it.
        Dim curveParameter As Double

        ' The same akgy test with table doubles 1 and 53 selects the branch, so the two methods
        ' pick the same case for a given Last.
        If (DimensionTypeReader.akgy(Me) = DataTables.GetDouble(1)) Then
            ' The replacement rule works as in the primary method, applied to ixn.amra through
            ' iqv.amdq.
            If (ixn.amra(Me) = DataTables.GetDouble(13)) Then
                iqv.amdq(Me, DataTables.GetDouble(16))
            End If

            If If(hsj.akgu(Me), 1, 0) = DataTables.GetInt(0) Then
                ' Here ixn.amra goes in unnegated, the opposite of the primary method's -ixm.amqy,
                ' while anchor, vector and offsets are built the same way.
                kkq.aprg(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(Holder187.anhk(Me)), direction, PlaneAxisGetter.Normal(PlaneFactory2.WorldXY()), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), ixn.amra(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            Else
                kkq.aprg(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(Holder187.anhk(Me)), direction, New Rhino.Geometry.Vector3d(VectorAxisClassifierA.vpc(axl.wri(Holder095.anai(Me))), DataTables.GetDouble(13), VectorAxisClassifierC.uuj(axl.wri(Holder095.anai(Me)))), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), ixn.amra(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            End If

            If (ixn.amra(Me) = DataTables.GetDouble(16)) Then
                ' Labels in this method end with string 78171 instead of 78148.
                DrawingAttributeSetter.SetText(kkr.apri(Me), TextFormatter3.Concat(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78171)))
            Else
                DrawingAttributeSetter.SetText(kkr.apri(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(ixn.amra(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78171)))
            End If

        ElseIf (DimensionTypeReader.akgy(Me) = DataTables.GetDouble(53)) Then
            ' Second branch, with ixp.amre and iqx.amdu. Its value is also passed unnegated below.
            If (ixp.amre(Me) = DataTables.GetDouble(13)) Then
                iqx.amdu(Me, DataTables.GetDouble(16))
            End If

            If If(hsj.akgu(Me), 1, 0) = DataTables.GetInt(0) Then
                kks.aprk(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(Holder187.anhk(Me)), direction, PlaneAxisGetter.Normal(PlaneFactory2.WorldXY()), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), ixp.amre(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            Else
                kks.aprk(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(Holder187.anhk(Me)), direction, New Rhino.Geometry.Vector3d(VectorAxisClassifierA.vpc(axl.wri(Holder095.anai(Me))), DataTables.GetDouble(13), VectorAxisClassifierC.uuj(axl.wri(Holder095.anai(Me)))), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), ixp.amre(Me), DataTables.GetDouble(49) * ScaleCalculator2.alqk(Me)))
            End If

            ' The same label rule applies: an exact match with table double 16 shows table int 0,
            ' and any other value is scaled by table doubles 32 and 31 and then rounded.
            If (ixp.amre(Me) = DataTables.GetDouble(16)) Then
                DrawingAttributeSetter.SetText(kkt.aprm(Me), TextFormatter3.Concat(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78171)))
            Else
                DrawingAttributeSetter.SetText(kkt.aprm(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(ixp.amre(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78171)))
            End If
        End If

        ' The closest-point value iwc.amoe gets the table double 13 replacement through ipm.amay
        ' on every call.
        If (iwc.amoe(Me) = DataTables.GetDouble(13)) Then
            ipm.amay(Me, DataTables.GetDouble(16))
        End If

        ' Uses Holder083 and Holder177 where the primary method uses Holder084 and Holder167. It
        ' must run before the aham call that reads curveParameter.
        CurveParameterFinder.ClosestPoint(Holder083.GetValue(Me), PointReader.GetStartPoint(Holder177.GetValue(Me)), curveParameter)

        ' iwc.amoe is negated here, the reverse of the primary method, where iwd.amog goes in
        ' unnegated. The anchor is the end point of Holder177's value.
        kku.apro(Me, DimensionFactory.aham(AnchorPointReader.GetEndPoint(Holder177.GetValue(Me)), direction, NumberConverter.wvm(Holder083.GetValue(Me), curveParameter), ScaleCalculator2.alqk(Me) * DataTables.GetDouble(16), -iwc.amoe(Me), DataTables.GetDouble(25) * ScaleCalculator2.alqk(Me)))

        ' Tested against table double 16 after the replacement step, so a value that the setter
        ' changed from table double 13 can reach the integer label.
        If (iwc.amoe(Me) = DataTables.GetDouble(16)) Then
            DrawingAttributeSetter.SetText(kkv.aprq(Me), TextFormatter3.Concat(IntFormatter.uvl(DataTables.GetInt(0)), StringTable.sus(78171)))
        Else
            ' The scaled and rounded value is followed by string 78171, like every other suffixed
            ' label in this method.
            DrawingAttributeSetter.SetText(kkv.aprq(Me), TextFormatter3.Concat(NumberFormatter.ToText(SingletonHolder464.Round(iwc.amoe(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.sus(78171)))
        End If

        Return result
    End Function

End Class
