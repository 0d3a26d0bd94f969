' Builds dimension geometry for a Last instance: arrows, straight segment chains, two angle
' dimensions and one annotation. Each result is stored in a SelfHolder member, and matching label
' objects get formatted numeric text. Both functions read their inputs from holder members that
' must already be filled: planes, curves whose control points are indexed, and scalar sources.
' From a plane they derive an axis frame, then write everything back to the instance instead of
' returning it, so each function returns Nothing. Within a function the steps run top to bottom
' and reuse shared locals (guideCurve, closestParam, pointOnCurve), so a block must finish using
' them before the next block overwrites them.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last

    ''' <summary>
    ''' Takes its whole frame from the plane in Holder405. It builds arrows for the curves in
    ''' Holder218 and Holder222, then a projection arrow pair, a four-segment chain and a cross
    ''' arrow pair for each of the point sets in Holder411 and Holder413. It ends with one angle
    ''' dimension at the end of Holder218 and one at the end of Holder222. The doc argument is never
    ''' read here.
    ''' </summary>
    Friend Function BuildLowerGeometry(ByVal doc As Rhino.RhinoDoc) As Object

        ' The return value is set to Nothing and never reassigned, so callers get Nothing and must
        ' read the results from the SelfHolder members instead.
        BuildLowerGeometry = Nothing

        ' All three axes come from this one plane, and every arrow and dimension below uses xAxis
        ' as its frame argument. Replacing the plane in Holder405 therefore moves every piece of
        ' geometry this function builds.
        Dim basePlane As Plane = Holder405.GetValue(Me)
        Dim xAxis As Vector3d = FrameVectorCalc.GetXAxis(basePlane)
        Dim yAxis As Vector3d = PlaneAxisGetter.GetYAxis(basePlane)
        Dim zAxis As Vector3d = NormalCalc.GetZAxis(basePlane)

        SelfHolder042.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetStart(Holder218.GetValue(Me)), PointReader.GetEnd(Holder218.GetValue(Me)), xAxis, NumericConstants.GetDouble(13), yAxis))
        ' The label text is TenthTagSource rounded by SingletonHolder464.Round to
        ' NumericConstants.GetInt(2) digits and then formatted. It is written into the object
        ' already held in SelfHolder043, so that object has to exist before this runs. The pattern
        ' of an arrow in one holder and its text in the next-numbered holder repeats throughout
        ' the file.
        DrawingAttributeSetter.SetText(SelfHolder043.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(TenthTagSource.GetValue(Me), NumericConstants.GetInt(2))))
        SelfHolder044.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetStart(Holder222.GetValue(Me)), PointReader.GetEnd(Holder222.GetValue(Me)), xAxis, NumericConstants.GetDouble(13), yAxis))
        DrawingAttributeSetter.SetText(SelfHolder045.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(EleventhTagSource.GetValue(Me), NumericConstants.GetInt(2))))

        Dim leftOffset As Vector3d = VectorScaler3.Scale(ScaleProvider.GetValue(Me) * OffsetSourceA.GetValue(Me), zAxis)
        Dim leftOffsetPoint As Point3d = MidpointCalculator.Add(PointReader.GetEnd(Holder218.GetValue(Me)), leftOffset)
        SelfHolder046.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetStart(Holder218.GetValue(Me)), PointReader.GetEnd(Holder218.GetValue(Me)), xAxis, -ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(83), zAxis))
        DrawingAttributeSetter.SetText(SelfHolder047.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(OffsetSourceA.GetValue(Me), NumericConstants.GetInt(2))))

        Dim rightOffset As Vector3d = VectorScaler3.Scale(ScaleProvider.GetValue(Me) * OffsetSourceB.GetValue(Me), zAxis)
        Dim rightOffsetPoint As Point3d = MidpointCalculator.Add(PointReader.GetEnd(Holder222.GetValue(Me)), rightOffset)
        SelfHolder048.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetStart(Holder222.GetValue(Me)), PointReader.GetEnd(Holder222.GetValue(Me)), xAxis, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(83), zAxis))
        DrawingAttributeSetter.SetText(SelfHolder049.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(OffsetSourceB.GetValue(Me), NumericConstants.GetInt(2))))

        Dim guideCurve As NurbsCurve
        Dim closestParam As Double
        Dim pointOnCurve As Point3d

        ' Builds a straight guide through the control points at indices NumericConstants.GetInt(2)
        ' and NumericConstants.GetInt(1) of the Holder411 point list, converted to a NURBS curve
        ' for the parameter lookup. The same GetInt(2) also sets the rounding digits of every
        ' label, so changing what it returns moves both the point index and the label precision.
        guideCurve = CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(1)))))
        ' Finds the parameter on the guide nearest to control point NumericConstants.GetInt(4) and
        ' stores it in closestParam. Because the guide is bounded by its two control points, the
        ' nearest point lies on that segment. For example, with point 2 at (0,0,0), point 1 at
        ' (10,0,0) and point 4 at (3,5,0), the nearest point is (3,0,0).
        CurveParameterFinder.ClosestPoint(guideCurve, ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(4))), closestParam)
        ' pointOnCurve is that nearest point. Both arrows below end at it, one starting from point
        ' 2 and one from point 4.
        pointOnCurve = CurvePointEvaluator.PointAt(guideCurve, closestParam)

        ' The direction argument is CurveFactory2.Difference of point 2 and pointOnCurve, so the
        ' arrow's direction follows the actual layout of the points rather than a fixed axis. The
        ' offset is ScaleCalculator2 times NumericConstants.GetDouble(92).
        SelfHolder050.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(2))), pointOnCurve, xAxis, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(2))), pointOnCurve)))
        ' Rounds and formats LengthSourceA, then appends the fixed StringTable entry 77980. Every
        ' length label in this function uses that same suffix.
        DrawingAttributeSetter.SetText(SelfHolder051.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(LengthSourceA.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77980)))
        SelfHolder052.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(4))), pointOnCurve, xAxis, -ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(4))), pointOnCurve)))
        DrawingAttributeSetter.SetText(SelfHolder053.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(LengthSourceB.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77980)))

        ' The four segments follow the point order 0, 2, 4, 1, 5. Each segment starts where the
        ' previous one ends, so they form one connected chain stored as separate NURBS curves in
        ' SelfHolder054 through SelfHolder057.
        SelfHolder054.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(2))))))
        SelfHolder055.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(4))))))
        SelfHolder056.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(1))))))
        SelfHolder057.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(5))))))

        ' Repeats the projection for the Holder413 points and overwrites guideCurve, closestParam
        ' and pointOnCurve. The Holder411 arrows must therefore be built before this line.
        guideCurve = CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(1)))))
        CurveParameterFinder.ClosestPoint(guideCurve, ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(4))), closestParam)
        pointOnCurve = CurvePointEvaluator.PointAt(guideCurve, closestParam)

        SelfHolder058.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(2))), pointOnCurve, xAxis, -ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(2))), pointOnCurve)))
        DrawingAttributeSetter.SetText(SelfHolder059.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(LengthSourceC.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77980)))
        SelfHolder060.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(4))), pointOnCurve, xAxis, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(4))), pointOnCurve)))
        DrawingAttributeSetter.SetText(SelfHolder061.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(LengthSourceD.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77980)))

        ' Builds the same 0, 2, 4, 1, 5 segment chain for Holder413 and stores it in SelfHolder062
        ' through SelfHolder065.
        SelfHolder062.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(2))))))
        SelfHolder063.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(4))))))
        SelfHolder064.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(1))))))
        SelfHolder065.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(5))))))

        SelfHolder066.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(0))), xAxis, -ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(0))))))
        DrawingAttributeSetter.SetText(SelfHolder067.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(LengthSourceE.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77980)))
        SelfHolder068.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(1))), xAxis, -ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder411.GetValue(Me)), NumericConstants.GetInt(1))))))
        DrawingAttributeSetter.SetText(SelfHolder069.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(LengthSourceF.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77980)))
        SelfHolder070.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(0))), xAxis, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(0))))))
        DrawingAttributeSetter.SetText(SelfHolder071.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(LengthSourceG.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77980)))
        SelfHolder072.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(1))), xAxis, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder413.GetValue(Me)), NumericConstants.GetInt(1))))))
        DrawingAttributeSetter.SetText(SelfHolder073.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(LengthSourceH.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77980)))

        ' This is an exact Double equality test. When AngleSourceA equals
        ' NumericConstants.GetDouble(13), the value of NumericConstants.GetDouble(16) is written
        ' to AngleTargetA. The dimension and the test below both read AngleSourceA, not
        ' AngleTargetA.
        If AngleSourceA.GetValue(Me) = NumericConstants.GetDouble(13) Then AngleTargetA.SetValue(Me, NumericConstants.GetDouble(16))
        ' Anchors the angle dimension at the end of the Holder218 curve, in the xAxis and zAxis
        ' frame, with ScaleCalculator2 times NumericConstants.GetDouble(16) and ScaleCalculator2
        ' times NumericConstants.GetDouble(14) as its two size arguments.
        SelfHolder074.SetValue(Me, DimensionFactory.Create(PointReader.GetEnd(Holder218.GetValue(Me)), xAxis, zAxis, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(16), AngleSourceA.GetValue(Me), ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(14)))
        ' When the angle equals NumericConstants.GetDouble(16) exactly, the label shows the
        ' integer NumericConstants.GetInt(0) formatted by IntFormatter. Otherwise it shows the
        ' angle multiplied by NumericConstants.GetDouble(32), divided by
        ' NumericConstants.GetDouble(31), then rounded. Both branches append StringTable entry
        ' 77970.
        If AngleSourceA.GetValue(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder075.GetValue(Me), TextFormatter3.Join(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(77970)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder075.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleSourceA.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(77970)))
        End If

        VectorNormalizer.Flip(xAxis)

        If AngleSourceB.GetValue(Me) = NumericConstants.GetDouble(13) Then AngleTargetB.SetValue(Me, NumericConstants.GetDouble(16))
        SelfHolder076.SetValue(Me, DimensionFactory.Create(PointReader.GetEnd(Holder222.GetValue(Me)), xAxis, zAxis, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(16), AngleSourceB.GetValue(Me), ScaleCalculator2.GetValue(Me) / NumericConstants.GetDouble(534)))
        If AngleSourceB.GetValue(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder077.GetValue(Me), TextFormatter3.Join(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(77970)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder077.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(AngleSourceB.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(77970)))
        End If

    End Function

    ''' <summary>
    ''' Builds its own frame from two planes, then builds the same projection arrows, segment chains
    ''' and cross arrows as BuildLowerGeometry for the point sets in Holder431 and Holder434, using
    ''' upperX. It finishes with one annotation placed on the curve in Holder442, which is the only
    ''' use of doc. It always returns Nothing.
    ''' </summary>
    Friend Function BuildUpperGeometry(ByVal doc As Rhino.RhinoDoc) As Object

        BuildUpperGeometry = Nothing

        Dim midOrigin As Point3d
        Dim combinedXAxis, combinedYAxis As Vector3d
        Dim upperPlane As Plane
        Dim upperX, upperY, upperZ As Vector3d
        Dim guideCurve As NurbsCurve
        Dim closestParam As Double
        Dim pointOnCurve, labelAnchor, labelPoint, leaderEnd As Point3d

        ' The origin is PointAverager.Midpoint of the origins of the planes in Holder200 and
        ' PlaneSourceB.
        midOrigin = PointAverager.Midpoint(PointFactory2.GetOrigin(Holder200.GetValue(Me)), PointFactory2.GetOrigin(PlaneSourceB.GetValue(Me)))
        combinedXAxis = VectorUnitizer.Unitize(Holder424.Combine(PlaneAxisGetter.GetYAxis(Holder200.GetValue(Me)), PlaneAxisGetter.GetYAxis(PlaneSourceB.GetValue(Me))))
        combinedYAxis = Holder424.Combine(NormalCalc.GetZAxis(Holder200.GetValue(Me)), NormalCalc.GetZAxis(PlaneSourceB.GetValue(Me)))
        ' The new plane is written to Holder425, but the axes below come from whatever Holder426
        ' returns.
        Holder425.SetValue(Me, New Plane(midOrigin, combinedXAxis, combinedYAxis))
        upperPlane = Holder426.GetValue(Me)
        upperX = FrameVectorCalc.GetXAxis(upperPlane)
        upperY = PlaneAxisGetter.GetYAxis(upperPlane)
        upperZ = NormalCalc.GetZAxis(upperPlane)

        ' Uses the same nearest-point construction as the lower blocks, on the Holder431 points: a
        ' guide through points 2 and 1, and point 4 placed on it.
        guideCurve = CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(1)))))
        CurveParameterFinder.ClosestPoint(guideCurve, ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(4))), closestParam)
        pointOnCurve = CurvePointEvaluator.PointAt(guideCurve, closestParam)

        SelfHolder078.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(2))), pointOnCurve, upperX, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(2))), pointOnCurve)))
        ' Appends StringTable entry 77969, where the lower function uses 77980. All eight upper
        ' length labels share this suffix.
        DrawingAttributeSetter.SetText(SelfHolder079.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(UpperLengthSourceA.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77969)))
        SelfHolder080.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(4))), pointOnCurve, upperX, -ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(13), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(4))), pointOnCurve)))
        DrawingAttributeSetter.SetText(SelfHolder081.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(UpperLengthSourceB.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77969)))

        ' Builds the segment chain through points 0, 2, 4, 1, 5 of Holder431, as in the lower
        ' function, and stores it in SelfHolder082 through SelfHolder085.
        SelfHolder082.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(2))))))
        SelfHolder083.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(4))))))
        SelfHolder084.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(1))))))
        SelfHolder085.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(5))))))

        ' Overwrites guideCurve, closestParam and pointOnCurve for Holder434, so everything from
        ' Holder431 that needs them must already be built.
        guideCurve = CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(1)))))
        CurveParameterFinder.ClosestPoint(guideCurve, ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(4))), closestParam)
        pointOnCurve = CurvePointEvaluator.PointAt(guideCurve, closestParam)

        SelfHolder086.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(2))), pointOnCurve, upperX, -ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(2))), pointOnCurve)))
        DrawingAttributeSetter.SetText(SelfHolder087.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(UpperLengthSourceC.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77969)))
        SelfHolder088.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(4))), pointOnCurve, upperX, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(13), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(4))), pointOnCurve)))
        DrawingAttributeSetter.SetText(SelfHolder089.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(UpperLengthSourceD.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77969)))

        ' Builds the same five-point segment chain for Holder434 and stores it in SelfHolder090
        ' through SelfHolder093.
        SelfHolder090.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(2))))))
        SelfHolder091.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(4))))))
        SelfHolder092.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(1))))))
        SelfHolder093.SetValue(Me, CurveConverter2.ToNurbs(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(5))))))

        SelfHolder094.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(0))), upperX, -ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(0))))))
        DrawingAttributeSetter.SetText(SelfHolder095.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(UpperLengthSourceE.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77969)))
        SelfHolder096.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(1))), upperX, -ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder431.GetValue(Me)), NumericConstants.GetInt(1))))))
        DrawingAttributeSetter.SetText(SelfHolder097.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(UpperLengthSourceF.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77969)))
        SelfHolder098.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(0))), upperX, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(92), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(0))))))
        DrawingAttributeSetter.SetText(SelfHolder099.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(UpperLengthSourceG.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77969)))
        SelfHolder100.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(1))), upperX, ScaleCalculator2.GetValue(Me) * NumericConstants.GetDouble(83), CurveFactory2.Difference(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder434.GetValue(Me)), NumericConstants.GetInt(1))))))
        DrawingAttributeSetter.SetText(SelfHolder101.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(UpperLengthSourceH.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77969)))

        ' labelAnchor lies along the Holder442 curve, at the distance given by its length divided
        ' by NumericConstants.GetDouble(1).
        labelAnchor = CurveParameterPoint.PointAtLength(Holder442.GetValue(Me), CurveLengthCalculator.GetLength(Holder442.GetValue(Me)) / NumericConstants.GetDouble(1))
        ' labelPoint is labelAnchor moved by upperZ. leaderEnd is labelAnchor moved by the
        ' CurveFactory2.Difference of labelAnchor and labelPoint, scaled by
        ' NumericConstants.GetDouble(58). All three points are therefore tied to upperZ.
        labelPoint = MidpointCalculator.Add(labelAnchor, upperZ)
        leaderEnd = MidpointCalculator.Add(labelAnchor, VectorScaler3.Scale(NumericConstants.GetDouble(58), CurveFactory2.Difference(labelAnchor, labelPoint)))
        ' CType converts the integer from NumericConstants.GetInt(5) to an AnnotationType value.
        ' The document is wrapped before being passed. The points are passed as labelPoint,
        ' labelAnchor and leaderEnd, in that order, after upperPlane.
        SelfHolder102.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.FromDoc(doc)), CType(NumericConstants.GetInt(5), AnnotationType), upperPlane, labelPoint, labelAnchor, leaderEnd))
        ' Here the fixed StringTable entry 77975 comes before the rounded value, unlike the length
        ' labels, which place their fixed text after the number.
        DrawingAttributeSetter.SetText(SelfHolder103.GetValue(Me), TextFormatter3.Join(StringTable.GetString(77975), NumberFormatter.Format(SingletonHolder464.Round(UpperLabelValueSource.GetValue(Me), NumericConstants.GetInt(2)))))

    End Function

End Class
