' Builds the annotation geometry held by a Last instance. It derives a reference frame from three
' stored points, joins a set of breps when a brep source is present, and creates arrows with
' numeric labels. It also traces outlines through selected control points of several stored
' objects and adds angular dimensions with labels. Every result goes back into the instance,
' either through SetValue on the SelfHolder fields or through DrawingAttributeSetter.SetText on
' objects those fields already hold. The direction and normal vectors computed at the start are
' shared by every arrow and dimension, and the Holder572 and Holder573 parts run only when
' InstanceHolder0152.Check passes.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' Recomputes the instance's drawn geometry in one pass from its current stored points,
    ''' measurements and angles. The function always returns Nothing, so its whole effect is the
    ''' holder fields it overwrites and the label texts it sets.
    ''' </summary>
    Friend Function BuildGeometry2(doc As RhinoDoc) As Object
        ' The frame comes from values read out of Holder202, Holder204 and Holder386. Holder202
        ' and Holder204 go through PointReader and Holder386 through AnchorPointReader. The same
        ' three holders later position the first arrows and dimensions, so changing a reader here
        ' moves the frame without moving those annotations with it.
        Dim basePlane As New Plane(PointReader.Read(Holder202.GetValue(Me)), PointReader.Read(Holder204.GetValue(Me)), AnchorPointReader.Read(Holder386.GetValue(Me)))
        ' direction is derived once from basePlane and passed to every ArrowGeometryFactory.Create
        ' and DimensionFactory.CreateAngular call below, so all arrows and dimensions share one
        ' orientation.
        Dim direction As Vector3d = FrameVectorCalc.Compute(basePlane)
        ' upVector is assembled from three NumericConstants entries and does not depend on any
        ' stored point. It is the side vector for SelfHolder199 and SelfHolder201 and the second
        ' input to the cross product on the next line.
        Dim upVector As New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(21), NumericConstants.GetDouble(13))
        ' normal is computed from direction and upVector, so it follows the frame. SelfHolder195,
        ' SelfHolder197 and SelfHolder203 and all six angular dimensions take it as their side
        ' vector, while the control-point arrows pass a curve in that position instead.
        Dim normal As Vector3d = CrossProductCalculator.Cross(direction, upVector)
        ' The joined brep is rebuilt only when BrepSourceHolder has a value. Otherwise
        ' SelfHolder194 keeps whatever it held before this call.
        If BrepSourceHolder.GetValue(Me) IsNot Nothing Then
            ' The array length comes from NumericConstants, and the slots below are chosen by
            ' indexes from the same table. Any slot the seven assignments do not reach stays
            ' Nothing when the array goes to BrepJoiner2.Join.
            Dim breps(NumericConstants.GetInt(14) - 1) As Brep
            ' The slots are filled out of index order, and the index, not the order of these
            ' lines, decides where each brep sits in the array. A brep added here needs an index
            ' not already used, or it overwrites one of the seven.
            breps(NumericConstants.GetInt(0)) = Holder538.GetValue(Me)
            breps(NumericConstants.GetInt(2)) = Holder518.GetValue(Me)
            breps(NumericConstants.GetInt(4)) = Holder513.GetValue(Me)
            breps(NumericConstants.GetInt(1)) = Holder553.GetValue(Me)
            breps(NumericConstants.GetInt(5)) = Holder526.GetValue(Me)
            breps(NumericConstants.GetInt(6)) = Holder567.GetValue(Me)
            breps(NumericConstants.GetInt(7)) = Holder561.GetValue(Me)
            ' BrepJoiner2.Join receives the array together with the value of Holder178, and its
            ' result replaces SelfHolder194.
            SelfHolder194.SetValue(Me, BrepJoiner2.Join(breps, Holder178.GetValue(Me)))
        End If
        ' This arrow reads the same holder, Holder202, through AnchorPointReader and PointReader
        ' to get its two positions, and its offset is the current scale times a NumericConstants
        ' factor. For example, with a scale of 2 and factor k, this arrow gets +2k and
        ' SelfHolder197 gets −2k, so the pair mirror each other in sign.
        SelfHolder195.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder202.GetValue(Me)), PointReader.Read(Holder202.GetValue(Me)), direction, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92), normal))
        ' The label in SelfHolder196 shows MeasureSource01 after SingletonHolder464.Round with a
        ' digit count from NumericConstants, formatted by NumberFormatter. Unlike the
        ' control-point labels further down, it gets no StringTable suffix.
        DrawingAttributeSetter.SetText(SelfHolder196.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureSource01.GetValue(Me), NumericConstants.GetInt(2))))
        ' This arrow is built like SelfHolder195 but for the Holder204 points and with the offset
        ' negated.
        SelfHolder197.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder204.GetValue(Me)), PointReader.Read(Holder204.GetValue(Me)), direction, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92), normal))
        ' The MeasureSource02 text goes to the label in SelfHolder198. Each label is set right
        ' after its arrow, and the pairing of arrow holder and label holder exists only through
        ' this ordering.
        DrawingAttributeSetter.SetText(SelfHolder198.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureSource02.GetValue(Me), NumericConstants.GetInt(2))))
        ' SelfHolder199 and SelfHolder201 differ from the arrows above in two ways. Their offset
        ' is a plain NumericConstants value that is not multiplied by ScaleCalculator2.GetScale,
        ' so it does not change with scale, and they use upVector rather than normal as the side
        ' vector.
        SelfHolder199.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder202.GetValue(Me)), PointReader.Read(Holder202.GetValue(Me)), direction, NumericConstants.GetDouble(13), upVector))
        ' FourthTagSource is rounded and formatted the same way as the measures above and goes to
        ' the label in SelfHolder200.
        DrawingAttributeSetter.SetText(SelfHolder200.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(FourthTagSource.GetValue(Me), NumericConstants.GetInt(2))))
        ' This arrow mirrors SelfHolder199 for the Holder204 points, with the same unscaled offset
        ' and upVector.
        SelfHolder201.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder204.GetValue(Me)), PointReader.Read(Holder204.GetValue(Me)), direction, NumericConstants.GetDouble(13), upVector))
        ' FifthTagSource is rounded and formatted the same way and goes to the label in
        ' SelfHolder202.
        DrawingAttributeSetter.SetText(SelfHolder202.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(FifthTagSource.GetValue(Me), NumericConstants.GetInt(2))))
        ' For Holder398 the reader order is swapped relative to SelfHolder195: PointReader gives
        ' the first position and AnchorPointReader the second. The offset uses factor
        ' GetDouble(25), negated, instead of GetDouble(92).
        SelfHolder203.SetValue(Me, ArrowGeometryFactory.Create(PointReader.Read(Holder398.GetValue(Me)), AnchorPointReader.Read(Holder398.GetValue(Me)), direction, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(25), normal))
        ' MeasureSource03 is rounded and formatted without a suffix, the same as the other
        ' point-based labels.
        DrawingAttributeSetter.SetText(SelfHolder204.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureSource03.GetValue(Me), NumericConstants.GetInt(2))))

        ' Each control-point block fetches one stored object's points with ControlPointSelector
        ' and picks them by index with ControlPointFinder2. This arrow runs from index 2 to index
        ' 0 and passes, as its last argument, a curve that CurveFactory2 builds from the same two
        ' locations. The point list is fetched again for every index, so the arrow and its curve
        ' agree only while Holder386 yields the same points on each read.
        SelfHolder205.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(0))),
            direction,
            -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(0))))))
        ' Control-point labels append StringTable entry 78068 to the rounded MeasureSource04 value
        ' through TextFormatter3.Concat. The number comes from its own source and is not computed
        ' here from the arrow's endpoints.
        DrawingAttributeSetter.SetText(SelfHolder206.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource04.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
        ' The second arrow of the block runs from index 1 to index 4 with the same negated
        ' GetDouble(92) offset as the first.
        SelfHolder207.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(4))),
            direction,
            -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(4))))))
        ' MeasureSource05 labels the second arrow with the same rounding and suffix.
        DrawingAttributeSetter.SetText(SelfHolder208.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource05.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
        SelfHolder209.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(2))))))
        ' This is the middle segment of the chain, from index 2 to index 4.
        SelfHolder210.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(4))))))
        ' This is the last segment, from index 4 back to index 1. No segment returns to index 0.
        SelfHolder211.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder386.GetValue(Me)), NumericConstants.GetInt(1))))))

        ' The Holder390 block repeats the Holder386 layout but uses a positive offset on both
        ' arrows. With equal scale its offsets have the opposite sign to Holder386's.
        SelfHolder212.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(0))),
            direction,
            ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(0))))))
        ' MeasureSource06 labels the first Holder390 arrow with the 78068 suffix.
        DrawingAttributeSetter.SetText(SelfHolder213.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource06.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
        ' This arrow also runs from index 1 to index 4 with a positive GetDouble(92) offset.
        SelfHolder214.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(4))),
            direction,
            ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(4))))))
        ' MeasureSource07 labels the second Holder390 arrow.
        DrawingAttributeSetter.SetText(SelfHolder215.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource07.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
        ' This outline chain for Holder390 follows the same 0–2, 2–4, 4–1 order as Holder386.
        SelfHolder216.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(2))))))
        SelfHolder217.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(4))))))
        SelfHolder218.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder390.GetValue(Me)), NumericConstants.GetInt(1))))))

        ' In the Holder394 block the first arrow uses factor GetDouble(83) and the second keeps
        ' GetDouble(92), both negated. The two arrows of this block can therefore have different
        ' offset lengths at the same scale.
        SelfHolder219.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(0))),
            direction,
            -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(83),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(0))))))
        ' MeasureSource08 labels the first Holder394 arrow.
        DrawingAttributeSetter.SetText(SelfHolder220.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource08.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
        ' This arrow runs from index 1 to index 4 with the negated GetDouble(92) offset.
        SelfHolder221.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(4))),
            direction,
            -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(4))))))
        ' MeasureSource09 labels the second Holder394 arrow.
        DrawingAttributeSetter.SetText(SelfHolder222.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource09.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
        ' This is the Holder394 outline chain, in the same segment order as the other blocks.
        SelfHolder223.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(2))))))
        SelfHolder224.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(4))))))
        SelfHolder225.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder394.GetValue(Me)), NumericConstants.GetInt(1))))))

        ' The Holder398 block uses positive offsets, GetDouble(92) on the first arrow and
        ' GetDouble(83) on the second. That is the reverse of Holder394's factor order and the
        ' opposite sign.
        SelfHolder226.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(0))),
            direction,
            ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(0))))))
        ' MeasureSource10 labels the first Holder398 arrow.
        DrawingAttributeSetter.SetText(SelfHolder227.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource10.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
        ' This second Holder398 arrow uses the positive GetDouble(83) factor.
        SelfHolder228.SetValue(Me, ArrowGeometryFactory.Create(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(1))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(4))),
            direction,
            ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(83),
            CurveFactory2.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(4))))))
        ' MeasureSource11 labels the second Holder398 arrow.
        DrawingAttributeSetter.SetText(SelfHolder229.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource11.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
        ' This is the Holder398 outline chain through indices 0, 2, 4 and 1.
        SelfHolder230.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(0))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(2))))))
        SelfHolder231.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(2))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(4))))))
        SelfHolder232.SetValue(Me, CurveConverter2.ToCurve(New Line(
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(4))),
            ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder398.GetValue(Me)), NumericConstants.GetInt(1))))))

        ' Geometry for Holder572 and Holder573 is produced only when InstanceHolder0152.Check
        ' passes. When it fails, SelfHolder233 to SelfHolder246 are not touched and keep their
        ' earlier contents.
        If InstanceHolder0152.Check(Me) Then
            ' Both arrows in the Holder572 and Holder573 blocks use factor GetDouble(14), negated,
            ' which no unconditional block uses.
            SelfHolder233.SetValue(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(0))),
                direction,
                -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(14),
                CurveFactory2.Create(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(2))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(0))))))
            ' MeasureSource12 labels the first Holder572 arrow.
            DrawingAttributeSetter.SetText(SelfHolder234.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource12.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
            ' This arrow runs from index 1 to index 4 with the negated GetDouble(14) offset.
            SelfHolder235.SetValue(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(4))),
                direction,
                -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(14),
                CurveFactory2.Create(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(1))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(4))))))
            ' MeasureSource13 labels the second Holder572 arrow.
            DrawingAttributeSetter.SetText(SelfHolder236.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource13.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
            ' This is the Holder572 outline chain, built only inside the guarded branch.
            SelfHolder237.SetValue(Me, CurveConverter2.ToCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(0))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(2))))))
            SelfHolder238.SetValue(Me, CurveConverter2.ToCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(4))))))
            SelfHolder239.SetValue(Me, CurveConverter2.ToCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder572.GetValue(Me)), NumericConstants.GetInt(1))))))

            ' This Holder573 arrow uses the same index pairs, offset factor and sign as the
            ' Holder572 block.
            SelfHolder240.SetValue(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(0))),
                direction,
                -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(14),
                CurveFactory2.Create(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(0))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(2))))))
            ' MeasureSource14 labels the first Holder573 arrow.
            DrawingAttributeSetter.SetText(SelfHolder241.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource14.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
            SelfHolder242.SetValue(Me, ArrowGeometryFactory.Create(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(1))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(4))),
                direction,
                -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(14),
                CurveFactory2.Create(
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(4))),
                    ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(1))))))
            ' MeasureSource15 labels the second Holder573 arrow.
            DrawingAttributeSetter.SetText(SelfHolder243.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource15.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78068)))
            ' This is the Holder573 outline chain, the last geometry written inside the guarded
            ' branch.
            SelfHolder244.SetValue(Me, CurveConverter2.ToCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(0))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(2))))))
            SelfHolder245.SetValue(Me, CurveConverter2.ToCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(2))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(4))))))
            SelfHolder246.SetValue(Me, CurveConverter2.ToCurve(New Line(
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(4))),
                ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder573.GetValue(Me)), NumericConstants.GetInt(1))))))
        End If

        ' When AngleSource1 equals the NumericConstants value at index 13, it is replaced through
        ' AngleSetter1 with the value at index 16. This happens before the dimension and the label
        ' test read the angle again, so both see the replacement if AngleSetter1 writes what
        ' AngleSource1 reads.
        If AngleSource1.GetValue(Me) = NumericConstants.GetDouble(13) Then AngleSetter1.SetValue(Me, NumericConstants.GetDouble(16))
        ' The first angular dimension sits at the anchor point of Holder386 and uses direction and
        ' normal. Its two scaled arguments use GetDouble(16) and GetDouble(14). The angle is
        ' negated here, as it is for AngleSource3 and AngleSource6, while AngleSource2, 4 and 5
        ' are passed unnegated.
        SelfHolder247.SetValue(Me, DimensionFactory.CreateAngular(AnchorPointReader.Read(Holder386.GetValue(Me)), direction, normal, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), -AngleSource1.GetValue(Me), ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(14)))
        ' The test is an exact Double comparison, so a value only close to GetDouble(16) takes the
        ' computed branch. When it matches, the label shows IntFormatter's rendering of GetInt(0)
        ' and is not converted.
        If AngleSource1.GetValue(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder248.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78026)))
        Else
            ' Multiplication comes before division, so for an angle a the text is the rounded a ×
            ' c32 ÷ c31, where c32 and c31 are the two table values, followed by StringTable entry
            ' 78026. All six angle labels repeat this conversion, so changing it means changing
            ' every one.
            DrawingAttributeSetter.SetText(SelfHolder248.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AngleSource1.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78026)))
        End If
        ' The same substitution is applied to AngleSource2 before its dimension is built.
        If AngleSource2.GetValue(Me) = NumericConstants.GetDouble(13) Then AngleSetter2.SetValue(Me, NumericConstants.GetDouble(16))
        ' The Holder390 dimension passes its angle unnegated but otherwise matches the Holder386
        ' dimension.
        SelfHolder249.SetValue(Me, DimensionFactory.CreateAngular(AnchorPointReader.Read(Holder390.GetValue(Me)), direction, normal, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), AngleSource2.GetValue(Me), ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(14)))
        ' This is the same exact-match test and zero text as the first angle label.
        If AngleSource2.GetValue(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder250.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78026)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder250.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AngleSource2.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78026)))
        End If
        ' Normalization sits between the second and third angular dimensions. Every arrow and the
        ' first two dimensions get direction as FrameVectorCalc returned it, and only the four
        ' later dimensions come after this call. Moving the call changes which calls see any
        ' effect it has on direction.
        VectorNormalizer.Normalize(direction)
        ' The same substitution is applied to AngleSource3.
        If AngleSource3.GetValue(Me) = NumericConstants.GetDouble(13) Then AngleSetter3.SetValue(Me, NumericConstants.GetDouble(16))
        ' The dimensions for Holder202 and Holder204 are placed with PointReader rather than
        ' AnchorPointReader, and their last scaled argument uses GetDouble(92) instead of
        ' GetDouble(14).
        SelfHolder251.SetValue(Me, DimensionFactory.CreateAngular(PointReader.Read(Holder202.GetValue(Me)), direction, normal, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), -AngleSource3.GetValue(Me), ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92)))
        If AngleSource3.GetValue(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder252.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78026)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder252.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AngleSource3.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78026)))
        End If
        ' The same substitution is applied to AngleSource4.
        If AngleSource4.GetValue(Me) = NumericConstants.GetDouble(13) Then AngleSetter4.SetValue(Me, NumericConstants.GetDouble(16))
        ' The Holder204 dimension passes its angle unnegated, the counterpart of the negated
        ' Holder202 one.
        SelfHolder253.SetValue(Me, DimensionFactory.CreateAngular(PointReader.Read(Holder204.GetValue(Me)), direction, normal, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), AngleSource4.GetValue(Me), ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92)))
        If AngleSource4.GetValue(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder254.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78026)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder254.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AngleSource4.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78026)))
        End If
        ' The Holder572 and Holder573 angles are checked and dimensioned only under the same
        ' InstanceHolder0152.Check as their geometry. When it fails, AngleSource5 and AngleSource6
        ' are not substituted, and SelfHolder255 to SelfHolder258 keep their contents.
        If InstanceHolder0152.Check(Me) Then
            If AngleSource5.GetValue(Me) = NumericConstants.GetDouble(13) Then AngleSetter5.SetValue(Me, NumericConstants.GetDouble(16))
            ' The Holder572 dimension uses the anchor point and GetDouble(14), like the Holder386
            ' and Holder390 ones, and passes its angle unnegated.
            SelfHolder255.SetValue(Me, DimensionFactory.CreateAngular(AnchorPointReader.Read(Holder572.GetValue(Me)), direction, normal, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), AngleSource5.GetValue(Me), ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(14)))
            If AngleSource5.GetValue(Me) = NumericConstants.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SelfHolder256.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78026)))
            Else
                DrawingAttributeSetter.SetText(SelfHolder256.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AngleSource5.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78026)))
            End If
            If AngleSource6.GetValue(Me) = NumericConstants.GetDouble(13) Then AngleSetter6.SetValue(Me, NumericConstants.GetDouble(16))
            ' The Holder573 dimension negates its angle, the counterpart of the unnegated
            ' Holder572 one.
            SelfHolder257.SetValue(Me, DimensionFactory.CreateAngular(AnchorPointReader.Read(Holder573.GetValue(Me)), direction, normal, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(16), -AngleSource6.GetValue(Me), ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(14)))
            If AngleSource6.GetValue(Me) = NumericConstants.GetDouble(16) Then
                DrawingAttributeSetter.SetText(SelfHolder258.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78026)))
            Else
                DrawingAttributeSetter.SetText(SelfHolder258.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(AngleSource6.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78026)))
            End If
        End If
        ' All outputs live in the holder fields and label texts, so the returned Nothing carries
        ' no result for the caller.
        Return Nothing
    End Function

End Class
