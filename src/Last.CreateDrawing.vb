' Builds the last's drawing annotations in one pass: linear dimensions, angle dimensions, chain
' lines and text labels, all placed from curves, points and print values already stored on this
' instance. Each annotation is built by a factory, stored through its DimensionNN or LineSlotNN
' setter, then read back through the matching getter to receive its text. So every Assign must run
' before its Apply, or the text lands on whatever the slot held earlier. The xAxis taken from
' basePlane is passed to every arrow and dimension factory call. InstanceHolder0152,
' InstanceHolder0122, Condition01 and Condition02 gate optional groups, and levelOffset shifts
' every text label built after it.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last
    ' Parameter10-21 are also names of the last's own print values (Last.Members.vb), which hide the
    ' readers of the same names inside this class, so those readers are called by their full names.
    ''' <summary>Adds the dimensions and labels of the last drawing to the given document.</summary>
    Friend Function CreateDrawing(doc As RhinoDoc) As Object
        Dim result As Object = Nothing
        ' The reference plane is built entirely from table values: the origin uses index 13 for
        ' all three coordinates, the first axis is (21, 13, 13) and the second is (13, 13, 21).
        ' The annotation factory later receives this same plane for every text label, so changing
        ' it moves all labels together.
        Dim basePlane As New Plane(New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21)))
        ' Every ArrowGeometryFactory and DimensionFactory call below receives this vector as its
        ' plane reference argument. Replacing it changes the reference for all dimensions at once,
        ' not just one.
        Dim xAxis As Vector3d = FrameVectorCalc.GetXAxis(basePlane)
        Dim yAxis As Vector3d = PlaneAxisGetter.GetYAxis(basePlane)
        ' This vector is used only by the two flag-gated angle dimensions on the Holder569 and
        ' Holder568 curves, as their direction argument.
        Dim zAxis As Vector3d = NormalCalc.GetZAxis(basePlane)
        ' Dimension01 spans the start and end of the Holder181 curve. Its offset is the instance
        ' scale times table value 14, negated so it sits on the opposite side from positive-offset
        ' dimensions. The last argument gives the direction, here built by CurveFactory2 from the
        ' same two points.
        Dimension01Setter.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetStart(Holder181.GetCurve(Me)), AnchorPointReader.GetEnd(Holder181.GetCurve(Me)), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14), CurveFactory2.Create(PointReader.GetStart(Holder181.GetCurve(Me)), AnchorPointReader.GetEnd(Holder181.GetCurve(Me)))))
        ' The label is Parameter01 rounded by SingletonHolder464 with the integer at table index 2
        ' and formatted as a number. Every rounded numeric label in this method uses that same
        ' rounding argument.
        DrawingAttributeSetter.Apply(Dimension01Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Parameter01.Read(Me), DataTables.GetInt(2))))
        ' Dimension02 runs from a point that takes only its x coordinate from the CurveHolder01
        ' start, with y and z from table index 13, to that start point itself. Its offset is the
        ' raw table value 13 rather than a scaled one, unlike most arrows here.
        Dimension02Setter.Assign(Me, ArrowGeometryFactory.Create(New Point3d(PointXReader2.GetX(PointReader.GetStart(CurveHolder01.GetCurve(Me))), DataTables.GetDouble(13), DataTables.GetDouble(13)), PointReader.GetStart(CurveHolder01.GetCurve(Me)), xAxis, DataTables.GetDouble(13), CurveFactory2.Create(New Point3d(PointXReader2.GetX(PointReader.GetStart(CurveHolder01.GetCurve(Me))), DataTables.GetDouble(13), DataTables.GetDouble(13)), PointReader.GetStart(CurveHolder01.GetCurve(Me)))))
        DrawingAttributeSetter.Apply(Dimension02Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Parameter02.Read(Me), DataTables.GetInt(2))))
        ' Dimension03 mirrors Dimension02 at the end of the CurveHolder01 curve, but uses the
        ' negated scaled offset from table index 14.
        Dimension03Setter.Assign(Me, ArrowGeometryFactory.Create(New Point3d(PointXReader2.GetX(AnchorPointReader.GetEnd(CurveHolder01.GetCurve(Me))), DataTables.GetDouble(13), DataTables.GetDouble(13)), AnchorPointReader.GetEnd(CurveHolder01.GetCurve(Me)), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14), CurveFactory2.Create(New Point3d(PointXReader2.GetX(AnchorPointReader.GetEnd(CurveHolder01.GetCurve(Me))), DataTables.GetDouble(13), DataTables.GetDouble(13)), AnchorPointReader.GetEnd(CurveHolder01.GetCurve(Me)))))
        DrawingAttributeSetter.Apply(Dimension03Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Parameter03.Read(Me), DataTables.GetInt(2))))
        ' Dimension04 ends at the point of CurveHolder01 evaluated at curve parameter Parameter04.
        ' The same Parameter04 value also becomes the label, so the stored value serves both as a
        ' position on the curve and as the printed measure.
        Dimension04Setter.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetStart(CurveHolder01.GetCurve(Me)), CurveParameterPoint.PointAt(CurveHolder01.GetCurve(Me), Parameter04.Read(Me)), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(263), CurveFactory2.Create(PointReader.GetStart(CurveHolder01.GetCurve(Me)), CurveParameterPoint.PointAt(CurveHolder01.GetCurve(Me), Parameter04.Read(Me)))))
        DrawingAttributeSetter.Apply(Dimension04Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Parameter04.Read(Me), DataTables.GetInt(2))))
        ' startPoint is the CurveHolder01 start moved by Parameter04 along the x-z direction (a,
        ' −b), where a and b are the SingletonHolder14 and SingletonHolder520 evaluations of
        ' Parameter05. Its y coordinate comes from table index 13.
        Dim startPoint As New Point3d(PointXReader2.GetX(PointReader.GetStart(CurveHolder01.GetCurve(Me))) + Parameter04.Read(Me) * SingletonHolder14.Evaluate(Parameter05.Read(Me)), DataTables.GetDouble(13), CoordinateZ.GetZ(PointReader.GetStart(CurveHolder01.GetCurve(Me))) - Parameter04.Read(Me) * SingletonHolder520.Evaluate(Parameter05.Read(Me)))
        Dim endPoint As New Point3d(PointXReader2.GetX(startPoint) - Parameter06.Read(Me) * SingletonHolder520.Evaluate(Parameter05.Read(Me)), DataTables.GetDouble(13), CoordinateZ.GetZ(startPoint) - Parameter06.Read(Me) * SingletonHolder14.Evaluate(Parameter05.Read(Me)))
        ' This is one of the few arrows with a positive offset (scale times table value 83), which
        ' places Dimension05 on the opposite side from the negated offsets.
        Dimension05Setter.Assign(Me, ArrowGeometryFactory.Create(startPoint, endPoint, xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83), CurveFactory2.Create(startPoint, endPoint)))
        DrawingAttributeSetter.Apply(Dimension05Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Parameter06.Read(Me), DataTables.GetInt(2))))
        ' Dimension06 measures along the Holder106 curve but takes the fixed direction (b, 13, a)
        ' built from Parameter05 instead of one derived from the endpoints. Its label comes from
        ' ScaleProvider rather than from a ParameterNN value.
        Dimension06Setter.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetStart(Holder106.GetCurve(Me)), AnchorPointReader.GetEnd(Holder106.GetCurve(Me)), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(49), New Vector3d(SingletonHolder520.Evaluate(Parameter05.Read(Me)), DataTables.GetDouble(13), SingletonHolder14.Evaluate(Parameter05.Read(Me)))))
        DrawingAttributeSetter.Apply(Dimension06Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(ScaleProvider.GetValue(Me), DataTables.GetInt(2))))
        ' Dimension07 reuses the Parameter05 direction (b, 13, a) from Dimension06, running from
        ' the CurveHolder01 start to the Holder099 point, and is labelled with Parameter07.
        Dimension07Setter.Assign(Me, ArrowGeometryFactory.Create(PointReader.GetStart(CurveHolder01.GetCurve(Me)), Holder099.GetPoint(Me), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14), New Vector3d(SingletonHolder520.Evaluate(Parameter05.Read(Me)), DataTables.GetDouble(13), SingletonHolder14.Evaluate(Parameter05.Read(Me)))))
        DrawingAttributeSetter.Apply(Dimension07Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Parameter07.Read(Me), DataTables.GetInt(2))))
        ' offsetPoint is the Holder099 point moved by FirstTagSource along (a, −b) in x and z.
        ' That direction is perpendicular to the (b, a) direction used by Dimension06 and
        ' Dimension07, since ab − ab = 0.
        Dim offsetPoint As Point3d = MidpointCalculator.Compute(Holder099.GetPoint(Me), New Vector3d(FirstTagSource.GetValue(Me) * SingletonHolder14.Evaluate(Parameter05.Read(Me)), DataTables.GetDouble(13), -FirstTagSource.GetValue(Me) * SingletonHolder520.Evaluate(Parameter05.Read(Me))))
        ' The arrow's endpoints are the Holder099 point and the CurveHolder01 start, while its
        ' direction comes from offsetPoint towards Holder099. The FirstTagSource value therefore
        ' sets both the direction and the label text.
        Dimension08Setter.Assign(Me, ArrowGeometryFactory.Create(Holder099.GetPoint(Me), PointReader.GetStart(CurveHolder01.GetCurve(Me)), xAxis, DataTables.GetDouble(13), CurveFactory2.Create(offsetPoint, Holder099.GetPoint(Me))))
        DrawingAttributeSetter.Apply(Dimension08Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(FirstTagSource.GetValue(Me), DataTables.GetInt(2))))
        ' guideCurve starts as a straight NURBS line from the Holder102 point, along the table
        ' axis (21, 13, 13), with length Parameter08. It is then turned into place before
        ' Dimension09 reads its end point.
        Dim guideCurve As NurbsCurve = CurveConverter2.ToCurve(New Line(Holder102.GetPoint(Me), New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), Parameter08.Read(Me)))
        ' The second rotation axis is built from the table value at index 48 minus Parameter05.
        ' Its y component is the negated scale times table value 15, which differs from the axis
        ' rebuilt for Dimension10.
        Dim direction As New Vector3d(SingletonHolder14.Evaluate(DataTables.GetDouble(48) - Parameter05.Read(Me)), -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(15), SingletonHolder520.Evaluate(DataTables.GetDouble(48) - Parameter05.Read(Me)))
        ' Both rotations pivot on the Holder102 point, so the start of guideCurve stays fixed and
        ' only its end moves. This first turn is by Parameter05 about the table axis (13, 21, 13).
        CurveRotator.Rotate(guideCurve, Parameter05.Read(Me), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(21), DataTables.GetDouble(13)), Holder102.GetPoint(Me))
        CurveRotator.Rotate(guideCurve, Parameter09.Read(Me), direction, Holder102.GetPoint(Me))
        Dimension09Setter.Assign(Me, ArrowGeometryFactory.Create(Holder102.GetPoint(Me), AnchorPointReader.GetEnd(guideCurve), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(AnchorPointReader.GetEnd(guideCurve), Holder102.GetPoint(Me))))
        DrawingAttributeSetter.Apply(Dimension09Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Parameter08.Read(Me), DataTables.GetInt(2))))
        ' The guide line is rebuilt from scratch for Dimension10, with length Parameter10, so the
        ' rotations applied for Dimension09 do not accumulate.
        guideCurve = CurveConverter2.ToCurve(New Line(Holder102.GetPoint(Me), New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), Global.BrariRex.Parameter10.Read(Me)))
        direction = New Vector3d(SingletonHolder14.Evaluate(DataTables.GetDouble(48) - Parameter05.Read(Me)), DataTables.GetDouble(13), SingletonHolder520.Evaluate(DataTables.GetDouble(48) - Parameter05.Read(Me)))
        CurveRotator.Rotate(guideCurve, Parameter05.Read(Me), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(21), DataTables.GetDouble(13)), Holder102.GetPoint(Me))
        CurveRotator.Rotate(guideCurve, Parameter09.Read(Me), direction, Holder102.GetPoint(Me))
        ' Dimension10's endpoints are the Holder102 and Holder109 points. The rotated guideCurve
        ' only supplies the direction argument, from its end towards Holder102.
        Dimension10Setter.Assign(Me, ArrowGeometryFactory.Create(Holder102.GetPoint(Me), Holder109.GetPoint(Me), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(263), CurveFactory2.Create(AnchorPointReader.GetEnd(guideCurve), Holder102.GetPoint(Me))))
        DrawingAttributeSetter.Apply(Dimension10Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Global.BrariRex.Parameter10.Read(Me), DataTables.GetInt(2))))
        ' Dimension11 runs from the end of the Holder341 curve to the Holder102 point, with the
        ' Parameter05 direction (b, 13, a) and a positive offset.
        Dimension11Setter.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetEnd(Holder341.GetCurve(Me)), Holder102.GetPoint(Me), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14), New Vector3d(SingletonHolder520.Evaluate(Parameter05.Read(Me)), DataTables.GetDouble(13), SingletonHolder14.Evaluate(Parameter05.Read(Me)))))
        DrawingAttributeSetter.Apply(Dimension11Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Global.BrariRex.Parameter11.Read(Me), DataTables.GetInt(2))))
        ' When InstanceHolder0152's flag is false, Dimension12 is not assigned or relabelled in
        ' this call, and the same holds for the later groups gated by this flag.
        If InstanceHolder0152.GetFlag(Me) Then
            ' This is the only arrow whose direction comes from NullVectorSource rather than from
            ' its endpoints or Parameter05.
            Dimension12Setter.Assign(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetEnd(Holder106.GetCurve(Me)), PointReader.GetStart(Holder481.GetCurve(Me)), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14), NullVectorSource.GetVector()))
            DrawingAttributeSetter.Apply(Dimension12Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Global.BrariRex.Parameter12.Read(Me), DataTables.GetInt(2))))
        End If
        ' Control points are picked by the table integers at indices 2, 0, 1 and 4. Dimension13
        ' spans the points at indices 2 and 0, and Dimension14 spans those at 1 and 4. The
        ' Holder104 curve needs enough control points for the largest of those indices to be
        ' valid. Both of these arrows use the negated offset from table value 92.
        Dimension13Setter.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(0))), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(0))))))
        ' This label is Parameter13 formatted without rounding, followed by the fixed suffix from
        ' string entry 78232. Dimensions 14 to 22 label the same way.
        DrawingAttributeSetter.Apply(Dimension13Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(Global.BrariRex.Parameter13.Read(Me)), StringTable.GetString(78232)))
        Dimension14Setter.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(4))), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(4))))))
        DrawingAttributeSetter.Apply(Dimension14Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(Global.BrariRex.Parameter14.Read(Me)), StringTable.GetString(78232)))
        ' The three line slots join the control points in the order of indices 0, 2, 4 and then 1.
        ' The result is a chain whose first and last links lie along the two dimensioned spans.
        LineSlot01Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(2))))))
        LineSlot02Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(4))))))
        LineSlot03Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder104.GetCurve(Me)), DataTables.GetInt(1))))))
        ' Holder468 repeats the Holder104 pattern with positive offsets, so Dimensions 15 and 16
        ' are placed on the other side of their spans.
        Dimension15Setter.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(0))), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(0))))))
        DrawingAttributeSetter.Apply(Dimension15Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(Global.BrariRex.Parameter15.Read(Me)), StringTable.GetString(78232)))
        Dimension16Setter.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(4))), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(4))))))
        DrawingAttributeSetter.Apply(Dimension16Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(Global.BrariRex.Parameter16.Read(Me)), StringTable.GetString(78232)))
        LineSlot04Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(2))))))
        LineSlot05Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(4))))))
        LineSlot06Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder468.GetCurve(Me)), DataTables.GetInt(1))))))
        ' CurveHolder02 repeats the same two spans and three chain lines, feeding Dimensions 17
        ' and 18 and LineSlots 07 to 09.
        Dimension17Setter.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(0))), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(0))))))
        DrawingAttributeSetter.Apply(Dimension17Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(Global.BrariRex.Parameter17.Read(Me)), StringTable.GetString(78232)))
        Dimension18Setter.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(4))), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(4))))))
        DrawingAttributeSetter.Apply(Dimension18Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(Global.BrariRex.Parameter18.Read(Me)), StringTable.GetString(78232)))
        LineSlot07Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(2))))))
        LineSlot08Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(4))))))
        LineSlot09Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(CurveHolder02.GetCurve(Me)), DataTables.GetInt(1))))))
        ' This second check of the same flag gates the Holder569 and Holder568 groups: Dimensions
        ' 19 to 22 and LineSlots 10 to 15.
        If InstanceHolder0152.GetFlag(Me) Then
            Dimension19Setter.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(0))), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(0))))))
            DrawingAttributeSetter.Apply(Dimension19Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(Global.BrariRex.Parameter19.Read(Me)), StringTable.GetString(78232)))
            Dimension20Setter.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(4))), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(4))))))
            DrawingAttributeSetter.Apply(Dimension20Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(Global.BrariRex.Parameter20.Read(Me)), StringTable.GetString(78232)))
            LineSlot10Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(2))))))
            LineSlot11Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(4))))))
            LineSlot12Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder569.GetCurve(Me)), DataTables.GetInt(1))))))
            ' For Holder568 the direction argument lists the two control points in the opposite
            ' order from the endpoint pair, from index 0 towards 2 here and from 4 towards 1 in
            ' Dimension22. The other groups keep both pairs in the same order.
            Dimension21Setter.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(0))), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(2))))))
            DrawingAttributeSetter.Apply(Dimension21Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(Global.BrariRex.Parameter21.Read(Me)), StringTable.GetString(78232)))
            Dimension22Setter.Assign(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(4))), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(1))))))
            DrawingAttributeSetter.Apply(Dimension22Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(Parameter22.Read(Me)), StringTable.GetString(78232)))
            LineSlot13Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(2))))))
            LineSlot14Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(4))))))
            LineSlot15Setter.Assign(Me, CurveConverter2.ToCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder568.GetCurve(Me)), DataTables.GetInt(1))))))
        End If
        ' startPoint is reused here as the Holder181 curve evaluated at a parameter equal to that
        ' curve's length divided by table value 1.
        startPoint = CurveParameterPoint.PointAt(Holder181.GetCurve(Me), CurveLengthCalculator.GetLength(Holder181.GetCurve(Me)) / DataTables.GetDouble(1))
        ' baseCurve, the straight line between the Holder181 endpoints, is built here, but only
        ' the vector below feeds Dimension23.
        Dim baseCurve As NurbsCurve = CurveConverter2.ToCurve(New Line(PointReader.GetStart(Holder181.GetCurve(Me)), AnchorPointReader.GetEnd(Holder181.GetCurve(Me))))
        ' The direction runs from the Holder181 start to its end, formed by subtracting the two
        ' endpoints converted to vectors.
        Dim axisVector As Vector3d = VectorBuilder.Subtract(VectorFromPointFactory.FromPoint(AnchorPointReader.GetEnd(Holder181.GetCurve(Me))), VectorFromPointFactory.FromPoint(PointReader.GetStart(Holder181.GetCurve(Me))))
        VectorZeroTest.Unitize(axisVector)
        ' The direction is turned by the table angle at index 129 about xAxis before scaling, so
        ' Dimension23 leans away from the chord of the Holder181 curve.
        VectorMath.Rotate(axisVector, DataTables.GetDouble(129), xAxis)
        ' Scaling by Parameter23 makes the distance from startPoint to endPoint follow
        ' Parameter23, the same value printed on the label.
        Dim scaledVector As Vector3d = VectorScaler.Scale(axisVector, Parameter23.Read(Me))
        endPoint = MidpointCalculator.Compute(startPoint, scaledVector)
        ' The arrow is given as endPoint to startPoint, while its direction is built from
        ' startPoint to endPoint.
        Dimension23Setter.Assign(Me, ArrowGeometryFactory.Create(endPoint, startPoint, xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(15), CurveFactory2.Create(startPoint, endPoint)))
        DrawingAttributeSetter.Apply(Dimension23Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Parameter23.Read(Me), DataTables.GetInt(2))))
        ' A stored Parameter24 equal to table value 13 is overwritten with table value 16 before
        ' the dimension is built. The write changes the instance, so the replacement persists
        ' after this call.
        If Parameter24.Read(Me) = DataTables.GetDouble(13) Then Parameter24Writer.Write(Me, DataTables.GetDouble(16))
        ' DimensionFactory receives an anchor point, xAxis, a reference direction, a size (scale
        ' times table value 16), the signed value and an offset. Parameter24 is passed negated
        ' here.
        Dimension24Setter.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetEnd(Holder185.GetCurve(Me)), xAxis, PlaneAxisGetter.GetYAxis(Holder188.GetPlane(Me)), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), -Parameter24.Read(Me), DataTables.GetDouble(49) * ScaleCalculator2.GetScale(Me)))
        ' Any value that started equal to table value 13 now equals table value 16, so it always
        ' takes this branch. The label is then the integer at table index 0 plus suffix 78238.
        If Parameter24.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.Apply(Dimension24Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
        Else
            ' Other values are multiplied by the ratio of table values 32 and 31, rounded and
            ' given suffix 78238. Every angle label in this method uses the same conversion.
            DrawingAttributeSetter.Apply(Dimension24Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Parameter24.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
        End If
        ' The flag is turned into 1 or 0 and compared with the table integer at index 0.
        ' Dimension25 and its sentinel write to Parameter25 run only when the two match.
        If If(InstanceHolder0122.GetFlag(Me), 1, 0) = DataTables.GetInt(0) Then
            If Parameter25.Read(Me) = DataTables.GetDouble(13) Then Parameter25Writer.Write(Me, DataTables.GetDouble(16))
            ' Dimension25 takes its reference direction from the x axis of the plane held by
            ' PlaneHolder01, anchored at the end of the Holder126 curve.
            Dimension25Setter.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetEnd(Holder126.GetCurve(Me)), xAxis, FrameVectorCalc.GetXAxis(PlaneHolder01.GetPlane(Me)), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), -Parameter25.Read(Me), DataTables.GetDouble(49) * ScaleCalculator2.GetScale(Me)))
            If Parameter25.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.Apply(Dimension25Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
            Else
                DrawingAttributeSetter.Apply(Dimension25Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Parameter25.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
            End If
        End If
        ' Parameter05 gets no sentinel replacement before this dimension. A value equal to table
        ' value 13 therefore goes to the converted branch below rather than the integer branch.
        Dimension26Setter.Assign(Me, DimensionFactory.Create(PointReader.GetStart(CurveHolder01.GetCurve(Me)), xAxis, New Vector3d(DataTables.GetDouble(21), DataTables.GetDouble(13), DataTables.GetDouble(13)), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), -Parameter05.Read(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14)))
        ' Dimension26 measures Parameter05 against the table axis (21, 13, 13), anchored at the
        ' CurveHolder01 start, and Parameter05 is passed negated.
        If Parameter05.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.Apply(Dimension26Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
        Else
            DrawingAttributeSetter.Apply(Dimension26Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Parameter05.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
        End If
        ' The same sentinel rule as Parameter24 is applied to Parameter26 before Dimension27 is
        ' built.
        If Parameter26.Read(Me) = DataTables.GetDouble(13) Then Parameter26Writer.Write(Me, DataTables.GetDouble(16))
        ' The reference direction (b, 13, a) is the Parameter05 direction used by the earlier
        ' arrows, so Parameter26 is measured relative to that tilted frame, not to a fixed axis.
        Dimension27Setter.Assign(Me, DimensionFactory.Create(PointReader.GetStart(CurveHolder01.GetCurve(Me)), xAxis, New Vector3d(SingletonHolder520.Evaluate(Parameter05.Read(Me)), DataTables.GetDouble(13), SingletonHolder14.Evaluate(Parameter05.Read(Me))), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), Parameter26.Read(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(15)))
        If Parameter26.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.Apply(Dimension27Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
        Else
            DrawingAttributeSetter.Apply(Dimension27Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Parameter26.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
        End If
        If Parameter27.Read(Me) = DataTables.GetDouble(13) Then Parameter27Writer.Write(Me, DataTables.GetDouble(16))
        ' Dimension28 uses the opposite direction (−b, 13, −a) and a negated offset, anchored at
        ' the end of the Holder106 curve.
        Dimension28Setter.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetEnd(Holder106.GetCurve(Me)), xAxis, New Vector3d(-SingletonHolder520.Evaluate(Parameter05.Read(Me)), DataTables.GetDouble(13), -SingletonHolder14.Evaluate(Parameter05.Read(Me))), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), -Parameter27.Read(Me), -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(49)))
        If Parameter27.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.Apply(Dimension28Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
        Else
            DrawingAttributeSetter.Apply(Dimension28Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Parameter27.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
        End If
        If Parameter28.Read(Me) = DataTables.GetDouble(13) Then Parameter28Writer.Write(Me, DataTables.GetDouble(16))
        Dimension29Setter.Assign(Me, DimensionFactory.Create(PointReader.GetStart(CurveHolder01.GetCurve(Me)), xAxis, New Vector3d(SingletonHolder14.Evaluate(Parameter05.Read(Me)), DataTables.GetDouble(13), -SingletonHolder520.Evaluate(Parameter05.Read(Me))), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), Parameter28.Read(Me), ScaleProvider.GetValue(Me)))
        If Parameter28.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.Apply(Dimension29Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
        Else
            DrawingAttributeSetter.Apply(Dimension29Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Parameter28.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
        End If
        ' TextTagScaleA receives the same sentinel replacement as the ParameterNN values before
        ' Dimension30 is built.
        If TextTagScaleA.GetValue(Me) = DataTables.GetDouble(13) Then TextTagScaleAWriter.Write(Me, DataTables.GetDouble(16))
        ' Dimension30's size uses table value 33, and its offset argument is Parameter01, the
        ' value printed on Dimension01.
        Dimension30Setter.Assign(Me, DimensionFactory.Create(PointReader.GetStart(Holder181.GetCurve(Me)), xAxis, PlaneAxisGetter.GetYAxis(Holder188.GetPlane(Me)), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(33), -TextTagScaleA.GetValue(Me), Parameter01.Read(Me)))
        If TextTagScaleA.GetValue(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.Apply(Dimension30Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
        Else
            DrawingAttributeSetter.Apply(Dimension30Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleA.GetValue(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
        End If
        If Parameter30.Read(Me) = DataTables.GetDouble(13) Then Parameter30Writer.Write(Me, DataTables.GetDouble(16))
        ' Dimension31 takes its reference direction from DefaultPlaneFactory, with an offset of
        ' scale times table value 228.
        Dimension31Setter.Assign(Me, DimensionFactory.Create(PointReader.GetStart(Holder181.GetCurve(Me)), xAxis, DefaultPlaneFactory.Create(), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), Parameter30.Read(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(228)))
        If Parameter30.Read(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.Apply(Dimension31Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
        Else
            DrawingAttributeSetter.Apply(Dimension31Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Parameter30.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
        End If
        ' Dimension32 and the sentinel write to Parameter32 happen only when Condition01 is set.
        If Condition01.IsSet(Me) Then
            If Parameter32.Read(Me) = DataTables.GetDouble(13) Then Parameter32Writer.Write(Me, DataTables.GetDouble(16))
            ' This has the same form as Dimension31, but is anchored at the start of the
            ' CurveHolder03 curve instead of the Holder181 curve.
            Dimension32Setter.Assign(Me, DimensionFactory.Create(PointReader.GetStart(CurveHolder03.GetCurve(Me)), xAxis, DefaultPlaneFactory.Create(), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), Parameter32.Read(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(228)))
            If Parameter32.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.Apply(Dimension32Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
            Else
                DrawingAttributeSetter.Apply(Dimension32Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Parameter32.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
            End If
        End If
        ' This third check of InstanceHolder0152 gates the two angle dimensions anchored at the
        ' ends of the Holder569 and Holder568 curves.
        If InstanceHolder0152.GetFlag(Me) Then
            If Parameter33.Read(Me) = DataTables.GetDouble(13) Then Parameter33Writer.Write(Me, DataTables.GetDouble(16))
            Dimension33Setter.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetEnd(Holder569.GetCurve(Me)), xAxis, zAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), Parameter33.Read(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14)))
            If Parameter33.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.Apply(Dimension33Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
            Else
                DrawingAttributeSetter.Apply(Dimension33Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Parameter33.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
            End If
            If Parameter34.Read(Me) = DataTables.GetDouble(13) Then Parameter34Writer.Write(Me, DataTables.GetDouble(16))
            Dimension34Setter.Assign(Me, DimensionFactory.Create(AnchorPointReader.GetEnd(Holder568.GetCurve(Me)), xAxis, zAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(16), -Parameter34.Read(Me), ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(14)))
            If Parameter34.Read(Me) = DataTables.GetDouble(16) Then
                DrawingAttributeSetter.Apply(Dimension34Getter.Read(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78238)))
            Else
                DrawingAttributeSetter.Apply(Dimension34Getter.Read(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(Parameter34.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
            End If
        End If
        ' levelOffset stays at 0, the default for an unassigned Double local, unless the condition
        ' below assigns it.
        Dim levelOffset As Double
        ' Only a Parameter03 below table value 13 shifts the labels. For example, Parameter03 = −5
        ' moves every label below 5 units towards negative z. A Parameter03 at or above the table
        ' value leaves them where they are.
        If Parameter03.Read(Me) < DataTables.GetDouble(13) Then levelOffset = Parameter03.Read(Me)
        ' Each label row is placed at z = −scale × a table value + levelOffset. The x coordinate
        ' comes from a reference point, here PointHolder01.
        Dim labelPoint As New Point3d(PointXReader2.GetX(PointHolder01.GetPoint(Me)), DataTables.GetDouble(13), -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(228) + levelOffset)
        ' The second point lies one table-21 step along x from the first. These two points and
        ' labelOffset define the label placement.
        Dim labelEnd As New Point3d(PointXReader2.GetX(labelPoint) + DataTables.GetDouble(21), PointYReader2.GetY(labelPoint), CoordinateZ.GetZ(labelPoint))
        ' labelOffset is derived from labelPoint and the direction from labelPoint towards
        ' labelEnd. The same three-step recipe is repeated for each text label below.
        Dim labelOffset As Point3d = MidpointCalculator.Compute(labelPoint, CurveFactory2.Create(labelPoint, labelEnd))
        ' The annotation is created in the given document, with its type cast from the table
        ' integer at index 5, on basePlane. doc is used only for these annotation calls.
        Dimension35Setter.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.GetFrom(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, labelEnd, labelPoint, labelOffset))
        ' The stored annotation is read back as a RadialDimension so its text can be assembled
        ' from several parts.
        Dim radial As RadialDimension = Dimension35Getter.Read(Me)
        ' The array's upper bound is the table integer at index 6 minus 1, so it holds that many
        ' elements.
        Dim textParts(DataTables.GetInt(6) - 1) As String
        ' Parts are placed by table index, not in the order they are assigned. The joined text
        ' therefore follows the index values: the index 0 string, then the parts at 1, 2, 4 and 5
        ' in whatever order those integers sort.
        textParts(DataTables.GetInt(0)) = StringTable.GetString(78237)
        textParts(DataTables.GetInt(2)) = NumberFormatter.Format(SingletonHolder464.Round(Parameter35.Read(Me), DataTables.GetInt(2)))
        textParts(DataTables.GetInt(4)) = StringTable.GetString(78331)
        textParts(DataTables.GetInt(1)) = NumberFormatter.Format(SingletonHolder464.Round(Parameter36.Read(Me), DataTables.GetInt(2)))
        textParts(DataTables.GetInt(5)) = StringTable.GetString(78326)
        ' StringJoiner joins the parts, with the Parameter35 and Parameter36 values embedded
        ' between string entries, and the result becomes the text of Dimension35.
        DrawingAttributeSetter.Apply(radial, StringJoiner.Join(textParts))
        ' Dimension36 shares its z row (table value 25) with Dimension37 but takes its x
        ' coordinate from PointHolder02.
        labelPoint = New Point3d(PointXReader2.GetX(PointHolder02.GetPoint(Me)), DataTables.GetDouble(13), -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(25) + levelOffset)
        labelEnd = New Point3d(PointXReader2.GetX(labelPoint) + DataTables.GetDouble(21), PointYReader2.GetY(labelPoint), CoordinateZ.GetZ(labelPoint))
        labelOffset = MidpointCalculator.Compute(labelPoint, CurveFactory2.Create(labelPoint, labelEnd))
        Dimension36Setter.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.GetFrom(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, labelEnd, labelPoint, labelOffset))
        DrawingAttributeSetter.Apply(Dimension36Getter.Read(Me), TextFormatter3.Concat(StringTable.GetString(78324), NumberFormatter.Format(SingletonHolder464.Round(Parameter37.Read(Me), DataTables.GetInt(2)))))
        ' The Holder095 curve is extended at the CurveEnd cast from table integer 4 by a length
        ' equal to the scale, using the style cast from table integer 0, then converted to NURBS.
        Dim extendedCurve As NurbsCurve = CurveConverter4.ToNurbs(CurveExtender.Extend(Holder095.GetCurve(Me), CType(DataTables.GetInt(4), CurveEnd), ScaleCalculator2.GetScale(Me), CType(DataTables.GetInt(0), CurveExtensionStyle)))
        ' Dimension37's x coordinate comes from the extended curve evaluated at a parameter equal
        ' to the scale, and its text shows the scale itself after rounding.
        labelPoint = New Point3d(PointXReader2.GetX(CurveParameterPoint.PointAt(extendedCurve, ScaleCalculator2.GetScale(Me))), DataTables.GetDouble(13), -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(25) + levelOffset)
        labelEnd = New Point3d(PointXReader2.GetX(labelPoint) + DataTables.GetDouble(21), PointYReader2.GetY(labelPoint), CoordinateZ.GetZ(labelPoint))
        labelOffset = MidpointCalculator.Compute(labelPoint, CurveFactory2.Create(labelPoint, labelEnd))
        Dimension37Setter.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.GetFrom(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, labelEnd, labelPoint, labelOffset))
        DrawingAttributeSetter.Apply(Dimension37Getter.Read(Me), TextFormatter3.Concat(StringTable.GetString(78288), NumberFormatter.Format(SingletonHolder464.Round(ScaleCalculator2.GetScale(Me), DataTables.GetInt(2)))))
        ' Dimensions 38, 39 and 40 all take x from the Holder187 curve start, so they stack in one
        ' column. Only their z rows differ, using table values 711, 232 and 231.
        labelPoint = New Point3d(PointXReader2.GetX(PointReader.GetStart(Holder187.GetCurve(Me))), DataTables.GetDouble(13), -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(711) + levelOffset)
        labelEnd = New Point3d(PointXReader2.GetX(labelPoint) + DataTables.GetDouble(21), PointYReader2.GetY(labelPoint), CoordinateZ.GetZ(labelPoint))
        labelOffset = MidpointCalculator.Compute(labelPoint, CurveFactory2.Create(labelPoint, labelEnd))
        Dimension38Setter.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.GetFrom(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, labelEnd, labelPoint, labelOffset))
        DrawingAttributeSetter.Apply(Dimension38Getter.Read(Me), TextFormatter3.Concat(StringTable.GetString(78131), NumberFormatter.Format(SingletonHolder464.Round(Parameter38.Read(Me), DataTables.GetInt(2)))))
        labelPoint = New Point3d(PointXReader2.GetX(PointReader.GetStart(Holder187.GetCurve(Me))), DataTables.GetDouble(13), -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(232) + levelOffset)
        labelEnd = New Point3d(PointXReader2.GetX(labelPoint) + DataTables.GetDouble(21), PointYReader2.GetY(labelPoint), CoordinateZ.GetZ(labelPoint))
        labelOffset = MidpointCalculator.Compute(labelPoint, CurveFactory2.Create(labelPoint, labelEnd))
        Dimension39Setter.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.GetFrom(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, labelEnd, labelPoint, labelOffset))
        ' Parameter39 and Parameter40 are formatted as integers with no rounding step, unlike the
        ' other numeric labels.
        DrawingAttributeSetter.Apply(Dimension39Getter.Read(Me), TextFormatter3.Concat(StringTable.GetString(78084), IntFormatter.Format(Parameter39.Read(Me))))
        labelPoint = New Point3d(PointXReader2.GetX(PointReader.GetStart(Holder187.GetCurve(Me))), DataTables.GetDouble(13), -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(231) + levelOffset)
        labelEnd = New Point3d(PointXReader2.GetX(labelPoint) + DataTables.GetDouble(21), PointYReader2.GetY(labelPoint), CoordinateZ.GetZ(labelPoint))
        labelOffset = MidpointCalculator.Compute(labelPoint, CurveFactory2.Create(labelPoint, labelEnd))
        Dimension40Setter.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.GetFrom(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, labelEnd, labelPoint, labelOffset))
        DrawingAttributeSetter.Apply(Dimension40Getter.Read(Me), TextFormatter3.Concat(StringTable.GetString(78097), IntFormatter.Format(Parameter40.Read(Me))))
        ' Dimensions 41 and 42 exist only when Condition02 is set. Both are moved left of the
        ' Holder187 column by Parameter41.
        If Condition02.IsSet(Me) Then
            ' This row uses table value 2 and the next uses table value 46, each scaled and
            ' shifted by levelOffset like the rows above.
            labelPoint = New Point3d(PointXReader2.GetX(PointReader.GetStart(Holder187.GetCurve(Me))) - Parameter41.Read(Me), DataTables.GetDouble(13), -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(2) + levelOffset)
            labelEnd = New Point3d(PointXReader2.GetX(labelPoint) + DataTables.GetDouble(21), PointYReader2.GetY(labelPoint), CoordinateZ.GetZ(labelPoint))
            labelOffset = MidpointCalculator.Compute(labelPoint, CurveFactory2.Create(labelPoint, labelEnd))
            Dimension41Setter.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.GetFrom(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, labelEnd, labelPoint, labelOffset))
            DrawingAttributeSetter.Apply(Dimension41Getter.Read(Me), TextFormatter3.Concat(StringTable.GetString(78179), NumberFormatter.Format(SingletonHolder464.Round(Parameter41.Read(Me), DataTables.GetInt(2)))))
            labelPoint = New Point3d(PointXReader2.GetX(PointReader.GetStart(Holder187.GetCurve(Me))) - Parameter41.Read(Me), DataTables.GetDouble(13), -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(46) + levelOffset)
            labelEnd = New Point3d(PointXReader2.GetX(labelPoint) + DataTables.GetDouble(21), PointYReader2.GetY(labelPoint), CoordinateZ.GetZ(labelPoint))
            labelOffset = MidpointCalculator.Compute(labelPoint, CurveFactory2.Create(labelPoint, labelEnd))
            Dimension42Setter.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.GetFrom(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, labelEnd, labelPoint, labelOffset))
            ' This label has three parts: prefix 78199, Parameter42 converted by the ratio of
            ' table values 32 and 31 and then rounded, and suffix 78238.
            DrawingAttributeSetter.Apply(Dimension42Getter.Read(Me), TextFormatter2.Concat(StringTable.GetString(78199), NumberFormatter.Format(SingletonHolder464.Round(Parameter42.Read(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78238)))
        End If
        ' sensorArc is filled by TryGetArc from the Holder185 curve, and its two endpoints place
        ' the final label.
        Dim sensorArc As Arc
        ArcExtractor.TryGetArc(Holder185.GetCurve(Me), sensorArc)
        ' The label offset comes from the arc's start point and the direction towards its end
        ' point, following the same recipe as the straight label rows.
        labelOffset = MidpointCalculator.Compute(ArcStartPointReader.GetStart(sensorArc), CurveFactory2.Create(ArcStartPointReader.GetStart(sensorArc), ArcEndPointReader.GetEnd(sensorArc)))
        Dimension43Setter.Assign(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.GetFrom(doc)), CType(DataTables.GetInt(5), AnnotationType), basePlane, ArcEndPointReader.GetEnd(sensorArc), ArcStartPointReader.GetStart(sensorArc), labelOffset))
        ' Dimension43's text is Parameter43 rounded with the shared rounding argument.
        DrawingAttributeSetter.Apply(Dimension43Getter.Read(Me), NumberFormatter.Format(SingletonHolder464.Round(Parameter43.Read(Me), DataTables.GetInt(2))))
        Return result
    End Function
End Class
