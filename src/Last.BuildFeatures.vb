' Builds joined solids, arrows, text labels and helper lines from values already stored on this
' object, and writes each result back through setter holders. Both methods start the same way.
' They read a plane and take axis vectors from it. When a source curve exists, they join seven
' stored breps at the stored tolerance. The curve variant then lays out a rotated guide segment,
' two offset arrows, length labels and an angular dimension. The planar variant, only when its
' flag is enabled, draws arrows, labels and segments between control points of two stored curves.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Last
    ''' <summary>
    ''' No value is ever assigned to the function, so it returns Nothing and all output goes through
    ''' the holders. The stored angle can be rewritten partway through. The guide rotation sees the
    ''' value from before that rewrite, while the dimension and its label see the value from after
    ''' it.
    ''' </summary>
    Friend Function BuildCurveFeatures(doc As RhinoDoc)
        Dim basePlane As Plane = Holder155.GetPlane(Me)
        Dim xAxis As Vector3d = FrameVectorCalc.GetXAxis(basePlane)
        Dim yAxis As Vector3d = PlaneAxisGetter.GetYAxis(basePlane)
        Dim zAxis As Vector3d = NormalCalc.GetZAxis(basePlane)
        If SourceCurveHolder.GetSourceCurve(Me) IsNot Nothing Then
            ' The array length comes from the table and must exceed each of the seven indices used
            ' below, or an assignment throws IndexOutOfRangeException. Any slot that no assignment
            ' reaches stays Nothing.
            Dim breps(DataTables.GetInt(14) - 1) As Brep
            breps(DataTables.GetInt(0)) = Holder538.GetBrep(Me)
            breps(DataTables.GetInt(2)) = Holder518.GetBrep(Me)
            breps(DataTables.GetInt(4)) = Holder513.GetBrep(Me)
            breps(DataTables.GetInt(1)) = Holder553.GetBrep(Me)
            breps(DataTables.GetInt(5)) = Holder526.GetBrep(Me)
            breps(DataTables.GetInt(6)) = Holder567.GetBrep(Me)
            breps(DataTables.GetInt(7)) = Holder561.GetBrep(Me)
            ' The joining tolerance is read from this object, not from the doc argument.
            SelfHolder292.SetValue(Me, BrepJoiner2.JoinBreps(breps, Holder178.GetTolerance(Me)))
        End If
        ' The segment starts where the Holder154 curve starts and runs along zAxis, scaled by the
        ' stored length, so its span grows with that length.
        Dim guideCurve As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(PointReader.GetStartPoint(Holder154.GetCurve(Me)), VectorScaler3.Multiply(LengthHolder.GetLength(Me), zAxis)))
        ' Rotating about xAxis through the segment's own start keeps that start fixed and swings
        ' the far end in the plane normal to xAxis. A table offset is subtracted from the stored
        ' angle first.
        CurveRotator.Rotate(guideCurve, TextTagScaleE.GetAngle(Me) - DataTables.GetDouble(48), xAxis, PointReader.GetStartPoint(Holder154.GetCurve(Me)))
        ' This arrow spans the guide segment. Its offset is the scale times one table factor,
        ' negated. The second arrow below uses a positive offset with a different factor, so the
        ' two land on opposite signs.
        SelfHolder293.SetValue(Me, ArrowGeometryFactory.CreateArrow(PointReader.GetStartPoint(guideCurve), AnchorPointReader.GetEndPoint(guideCurve), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(83), CurveFactory2.CreateLine(AnchorPointReader.GetEndPoint(guideCurve), PointReader.GetStartPoint(guideCurve))))
        ' Both labels round to the same table digit count before formatting.
        DrawingAttributeSetter.SetText(SelfHolder294.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(LengthHolder.GetLength(Me), DataTables.GetInt(2))))
        SelfHolder295.SetValue(Me, ArrowGeometryFactory.CreateArrow(AnchorPointReader.GetEndPoint(Holder154.GetCurve(Me)), AnchorPointReader.GetEndPoint(guideCurve), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(227), CurveFactory2.CreateLine(AnchorPointReader.GetEndPoint(Holder154.GetCurve(Me)), AnchorPointReader.GetEndPoint(guideCurve))))
        DrawingAttributeSetter.SetText(SelfHolder296.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(TwelfthTagSource.GetValue(Me), DataTables.GetInt(2))))
        ' Doubles are compared exactly, so only a stored angle equal to the table value is
        ' replaced. The replacement is written back to this object and persists after the call.
        If TextTagScaleE.GetAngle(Me) = DataTables.GetDouble(13) Then
            AngleSetter.SetAngle(Me, DataTables.GetDouble(16))
        End If
        ' The dimension is centred on the Holder154 curve start and spans xAxis to yAxis. It uses
        ' the angle after any replacement and the same offset factor as the second arrow.
        SelfHolder297.SetValue(Me, DimensionFactory.CreateAngularDimension(PointReader.GetStartPoint(Holder154.GetCurve(Me)), xAxis, yAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(227), TextTagScaleE.GetAngle(Me), LengthHolder.GetLength(Me)))
        ' This branch is taken both when the angle was just replaced and when it already held that
        ' value. In either case the label is a fixed table integer rather than a computed number.
        If TextTagScaleE.GetAngle(Me) = DataTables.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder298.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(DataTables.GetInt(0)), StringTable.GetString(78022)))
        Else
            ' Otherwise the angle is multiplied and divided by two table constants, rounded, and
            ' given the same suffix string as the fixed branch.
            DrawingAttributeSetter.SetText(SelfHolder298.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleE.GetAngle(Me) * DataTables.GetDouble(32) / DataTables.GetDouble(31), DataTables.GetInt(2))), StringTable.GetString(78022)))
        End If
    End Function

    ''' <summary>
    ''' Like the curve variant, it returns Nothing. Its plane comes from a different holder than the
    ''' one the curve variant reads.
    ''' </summary>
    Friend Function BuildPlanarFeatures(doc As RhinoDoc)
        Dim basePlane As Plane = SelfHolder299.GetValue(Me)
        Dim xAxis As Vector3d = FrameVectorCalc.GetXAxis(basePlane)
        Dim axis As Vector3d = PlaneAxisGetter.GetYAxis(basePlane)
        Dim yMeasure As Double = VectorAxisClassifierA.Classify(axis)
        axis = NormalCalc.GetZAxis(basePlane)
        Dim zMeasure As Double = VectorAxisClassifierB.Classify(axis)
        If SourceCurveHolder.GetSourceCurve(Me) IsNot Nothing Then
            ' This is the same seven-slot fill as in the curve variant, but the result goes to its
            ' own holder, so each method keeps an independent joined solid.
            Dim breps(DataTables.GetInt(14) - 1) As Brep
            breps(DataTables.GetInt(0)) = Holder538.GetBrep(Me)
            breps(DataTables.GetInt(2)) = Holder518.GetBrep(Me)
            breps(DataTables.GetInt(4)) = Holder513.GetBrep(Me)
            breps(DataTables.GetInt(1)) = Holder553.GetBrep(Me)
            breps(DataTables.GetInt(5)) = Holder526.GetBrep(Me)
            breps(DataTables.GetInt(6)) = Holder567.GetBrep(Me)
            breps(DataTables.GetInt(7)) = Holder561.GetBrep(Me)
            SelfHolder300.SetValue(Me, BrepJoiner2.JoinBreps(breps, Holder178.GetTolerance(Me)))
        End If
        ' When the flag is off, nothing below runs and the holders written here keep whatever they
        ' held before.
        If InstanceHolder0102.IsEnabled(Me) Then
            ' Control points are looked up again from the Holder459 curve for every endpoint, so
            ' each point reflects the curve as it is at that moment. This arrow runs from the
            ' point at table index 2 to the point at index 0.
            SelfHolder301.SetValue(Me, ArrowGeometryFactory.CreateArrow(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(0))), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.CreateLine(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(0))))))
            DrawingAttributeSetter.SetText(SelfHolder302.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureHolderA.GetValue(Me), DataTables.GetInt(2))))
            SelfHolder303.SetValue(Me, ArrowGeometryFactory.CreateArrow(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(4))), xAxis, ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.CreateLine(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(4))))))
            ' Only the second label of each pair gets the suffix string; the first label shows the
            ' bare rounded number.
            DrawingAttributeSetter.SetText(SelfHolder304.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureHolderB.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78021)))
            ' The three segments chain the points at indices 0 to 2, 2 to 4, and 4 to 1. The
            ' arrows run over the first and last of these links in reverse, and the middle link
            ' has no arrow.
            SelfHolder305.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(2))))))
            SelfHolder306.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(4))))))
            SelfHolder307.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder459.GetCurve(Me)), DataTables.GetInt(1))))))
            ' The same layout is repeated for the Holder461 curve, with the offset negated. Its
            ' arrows therefore fall on the opposite side from those of the Holder459 curve, at
            ' equal distance.
            SelfHolder308.SetValue(Me, ArrowGeometryFactory.CreateArrow(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(0))), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.CreateLine(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(0))))))
            DrawingAttributeSetter.SetText(SelfHolder309.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(MeasureHolderC.GetValue(Me), DataTables.GetInt(2))))
            SelfHolder310.SetValue(Me, ArrowGeometryFactory.CreateArrow(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(4))), xAxis, -ScaleCalculator2.GetScale(Me) * DataTables.GetDouble(92), CurveFactory2.CreateLine(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(4))))))
            DrawingAttributeSetter.SetText(SelfHolder311.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureHolderD.GetValue(Me), DataTables.GetInt(2))), StringTable.GetString(78021)))
            ' This chain uses the same index order as the Holder459 segments, so corresponding
            ' segments of the two curves pair up one to one.
            SelfHolder312.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(2))))))
            SelfHolder313.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(4))))))
            SelfHolder314.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetPoint(ControlPointSelector.GetPoints(Holder461.GetCurve(Me)), DataTables.GetInt(1))))))
        End If
    End Function
End Class
