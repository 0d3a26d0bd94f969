' Builds the dimension graphics held by a Last object from curves, a plane and numeric values it
' already stores. A frame is read from the stored plane, and arrow geometry is created between
' pairs of points taken from held curves. Each arrow has a companion text object that receives a
' rounded, formatted value. Results go back into the object through the SelfHolder setters, so
' callers see them as object state. A flag-gated block repeats one arrow-and-outline pattern over
' four more curves, and a last annotation is created against the supplied document.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Partial Public Class Last

    ''' <summary>
    ''' Reads only state already on this instance plus doc, and writes every result back through
    ''' setters on Me. doc is used only by the final annotation, so every earlier step runs without
    ''' it.
    ''' </summary>
    Friend Function CreateDimensions3(doc As RhinoDoc) As Object

        ' Every later geometric step depends on the three vectors taken from this stored plane.
        ' pnf is passed as the frame argument of every arrow until the flag block replaces it. pnf
        ' and pns both go to the dimension factory.
        Dim pn As Plane = SelfHolder315.GetPlane(Me)
        Dim pnf As Vector3d = FrameVectorCalc.GetXAxis(pn)
        Dim pns As Vector3d = PlaneAxisGetter.GetYAxis(pn)
        Dim pnt As Vector3d = NormalCalc.GetZAxis(pn)

        ' New Line(Point3d, Vector3d) starts at the held curve's point and spans the scaled
        ' vector. For example, a start of (0,0,0), pnt of (0,0,1) and a length value of 50 give a
        ' segment ending at (0,0,50). It is converted to NURBS form so it can be rotated in place.
        Dim lnptx As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(PointReader.GetPoint(Holder154.GetCurve(Me)), VectorScaler3.Scale(LengthTagSource.GetValue(Me), pnt)))
        CurveRotator.Rotate(lnptx, TextTagScaleE.GetValue(Me) - NumericConstants.GetDouble(48), pnf, PointReader.GetPoint(Holder154.GetCurve(Me)))

        ' The arrow runs between the point and the anchor of the Holder481 curve. Its direction
        ' comes from the same two points passed in the opposite argument order. The offset is the
        ' negated product of the scale and a constant, and the later arrows reuse this same form.
        SelfHolder316.SetValue(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(Holder481.GetCurve(Me)), AnchorPointReader.GetAnchor(Holder481.GetCurve(Me)), pnf, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(83), CurveFactory2.GetDirection(AnchorPointReader.GetAnchor(Holder481.GetCurve(Me)), PointReader.GetPoint(Holder481.GetCurve(Me)))))
        ' The text object paired with the arrow stored above receives the width value. It is
        ' rounded by SingletonHolder464.Round with a constant precision argument and then
        ' formatted as a number.
        DrawingAttributeSetter.SetText(SelfHolder317.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(WidthValueSource.GetValue(Me), NumericConstants.GetInt(2))))

        ' Each of the two side curves is evaluated at its own length divided by a constant. The
        ' points on the left and right curves are therefore taken from equivalent positions, and
        ' the arrow between them measures the height.
        Dim mtiptl As Point3d = CurveParameterPoint.PointAt(Holder481.GetCurve(Me), CurveLengthCalculator.GetLength(Holder481.GetCurve(Me)) / NumericConstants.GetDouble(1))
        Dim mtiptr As Point3d = CurveParameterPoint.PointAt(Holder482.GetCurve(Me), CurveLengthCalculator.GetLength(Holder482.GetCurve(Me)) / NumericConstants.GetDouble(1))
        ' The direction is computed from mtiptr to mtiptl while the arrow is given mtiptl first.
        ' This matches the reversed argument pattern used for the width arrow.
        SelfHolder318.SetValue(Me, ArrowGeometryFactory.Create(mtiptl, mtiptr, pnf, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(83), CurveFactory2.GetDirection(mtiptr, mtiptl)))
        DrawingAttributeSetter.SetText(SelfHolder319.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(HeightValueSource.GetValue(Me), NumericConstants.GetInt(2))))

        Dim mtip As Point3d = PointReader.GetPoint(Holder481.GetCurve(Me))
        ' Only X is reduced, by the X offset, while Y and Z are copied unchanged. The arrow
        ' therefore spans exactly that offset along world X, whatever the plane's orientation. For
        ' example, mtip (10,5,0) with an offset of 3 gives mtipr (7,5,0).
        Dim mtipr As Point3d = New Point3d(PointXReader2.GetX(mtip) - OffsetXSource.GetValue(Me), PointYReader2.GetY(mtip), CoordinateZ.GetZ(mtip))
        SelfHolder320.SetValue(Me, ArrowGeometryFactory.Create(mtipr, mtip, pnf, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92), CurveFactory2.GetDirection(mtip, mtipr)))
        DrawingAttributeSetter.SetText(SelfHolder321.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(OffsetXSource.GetValue(Me), NumericConstants.GetInt(2))))

        ' The base point is read again from the curve, so the Y arrow starts from the curve's
        ' point rather than from mtipr.
        mtip = PointReader.GetPoint(Holder481.GetCurve(Me))
        ' This step mirrors the X case but moves only Y. For example, mtip (10,5,0) with a Y
        ' offset of 2 gives mtipf (10,3,0).
        Dim mtipf As Point3d = New Point3d(PointXReader2.GetX(mtip), PointYReader2.GetY(mtip) - OffsetYSource.GetValue(Me), CoordinateZ.GetZ(mtip))
        SelfHolder322.SetValue(Me, ArrowGeometryFactory.Create(mtipf, mtip, pnf, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92), CurveFactory2.GetDirection(mtip, mtipf)))
        DrawingAttributeSetter.SetText(SelfHolder323.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(OffsetYSource.GetValue(Me), NumericConstants.GetInt(2))))

        SelfHolder295.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.GetAnchor(Holder154.GetCurve(Me)), AnchorPointReader.GetAnchor(lnptx), pnf, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(227), CurveFactory2.GetDirection(AnchorPointReader.GetAnchor(Holder154.GetCurve(Me)), AnchorPointReader.GetAnchor(lnptx))))
        DrawingAttributeSetter.SetText(SelfHolder296.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(TwelfthTagSource.GetValue(Me), NumericConstants.GetInt(2))))
        ' When the value matches one constant, a replacement value is written before the dimension
        ' is built and before the label branch below. Any effect that write has on values read
        ' later therefore applies to both steps.
        If TextTagScaleE.GetValue(Me) = NumericConstants.GetDouble(13) Then
            AngleValueSetter.SetValue(Me, NumericConstants.GetDouble(16))
        End If
        ' The dimension is anchored at the Holder154 point and uses both in-plane vectors. It is
        ' built from the current TextTagScaleE and length values, so it reflects the same inputs
        ' as the line built at 16.
        SelfHolder297.SetValue(Me, DimensionFactory.Create(PointReader.GetPoint(Holder154.GetCurve(Me)), pnf, pns,
                        ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(227),
                        TextTagScaleE.GetValue(Me), LengthTagSource.GetValue(Me)))

        ' Both branches end with the same string-table suffix. Only the numeric part differs: it
        ' is either an integer-formatted constant or the value multiplied and divided by two
        ' constants and then rounded. For example, the equality test picks the first branch only
        ' when TextTagScaleE equals that constant exactly.
        If TextTagScaleE.GetValue(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SelfHolder298.GetValue(Me), TextFormatter3.Concat(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(78043)))
        Else
            DrawingAttributeSetter.SetText(SelfHolder298.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(TextTagScaleE.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(78043)))
        End If

        ' When the flag is false, none of SelfHolder324 to SelfHolder351 is assigned here, and
        ' those holders keep whatever they held before. When it is true, the same pattern runs
        ' over each of the curves held by Holder474 to Holder477.
        If InstanceHolder0162.GetFlag(Me) Then
            ' Control points are picked by constant indexes. Each curve must supply every index
            ' used here for this block to work.
            Dim cpt1 As Point3d = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(2)))
            Dim cpt2 As Point3d = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(0)))
            ' The direction comes from the two selected control points. The arrow below is built
            ' from the same two points, read again inline.
            Dim hdgc As Vector3d = CurveFactory2.GetDirection(cpt1, cpt2)

            ' pnf is replaced by a constant vector. Every arrow in this block uses it in place of
            ' the plane-derived frame, while the arrows created before the block already received
            ' the plane-derived vector.
            pnf = New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(21))

            SelfHolder324.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(0))), pnf, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92), hdgc))
            ' The label joins the rounded measure with a string-table suffix. This suffix differs
            ' from the one used for the label at 46.
            DrawingAttributeSetter.SetText(SelfHolder325.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource1.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78046)))

            ' The second arrow on this curve uses a different pair of control points. hdgc is
            ' reused and recomputed from that pair.
            Dim cpt3 As Point3d = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(1)))
            Dim cpt4 As Point3d = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(4)))
            hdgc = CurveFactory2.GetDirection(cpt3, cpt4)
            SelfHolder326.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(4))), pnf, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92), hdgc))
            DrawingAttributeSetter.SetText(SelfHolder327.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource2.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78046)))

            ' Three straight segments join the selected control points in a closed cycle: first to
            ' second, second to third, and third back to the first index of the second arrow pair.
            ' Each segment is stored in its own holder as a NURBS curve.
            SelfHolder328.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(2))))))
            SelfHolder329.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(4))))))
            SelfHolder330.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder474.GetCurve(Me)), NumericConstants.GetInt(1))))))

            ' The second curve repeats the pattern with the same indexes. Its second arrow uses a
            ' different constant in its scale factor from the first curve's second arrow.
            cpt1 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(2)))
            cpt2 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(0)))
            hdgc = CurveFactory2.GetDirection(cpt1, cpt2)
            SelfHolder331.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(0))), pnf, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92), hdgc))
            DrawingAttributeSetter.SetText(SelfHolder332.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource3.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78046)))

            cpt3 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(1)))
            cpt4 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(4)))
            hdgc = CurveFactory2.GetDirection(cpt3, cpt4)
            ' The scale here uses a different constant from the other arrows in this block. The
            ' negated form matches the first two curves.
            SelfHolder333.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(4))), pnf, -ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(25), hdgc))
            DrawingAttributeSetter.SetText(SelfHolder334.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource4.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78046)))

            SelfHolder335.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(2))))))
            SelfHolder336.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(4))))))
            SelfHolder337.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder475.GetCurve(Me)), NumericConstants.GetInt(1))))))

            ' For the third and fourth curves, the scale factor is not negated, unlike the arrows
            ' for the first two curves.
            cpt1 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(2)))
            cpt2 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(0)))
            hdgc = CurveFactory2.GetDirection(cpt1, cpt2)
            SelfHolder338.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(0))), pnf, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92), hdgc))
            DrawingAttributeSetter.SetText(SelfHolder339.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource5.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78046)))

            cpt3 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(1)))
            cpt4 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(4)))
            hdgc = CurveFactory2.GetDirection(cpt3, cpt4)
            SelfHolder340.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(4))), pnf, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92), hdgc))
            DrawingAttributeSetter.SetText(SelfHolder341.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource6.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78046)))

            SelfHolder342.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(2))))))
            SelfHolder343.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(4))))))
            SelfHolder344.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder476.GetCurve(Me)), NumericConstants.GetInt(1))))))

            ' The fourth curve follows the same steps, and its second arrow again uses the
            ' alternate constant in the scale factor.
            cpt1 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(2)))
            cpt2 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(0)))
            hdgc = CurveFactory2.GetDirection(cpt1, cpt2)
            SelfHolder345.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(0))), pnf, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(92), hdgc))
            DrawingAttributeSetter.SetText(SelfHolder346.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource7.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78046)))

            cpt3 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(1)))
            cpt4 = ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(4)))
            hdgc = CurveFactory2.GetDirection(cpt3, cpt4)
            SelfHolder347.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(1))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(4))), pnf, ScaleCalculator2.GetScale(Me) * NumericConstants.GetDouble(25), hdgc))
            DrawingAttributeSetter.SetText(SelfHolder348.GetValue(Me), TextFormatter3.Concat(NumberFormatter.Format(SingletonHolder464.Round(MeasureSource8.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(78046)))

            SelfHolder349.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(0))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(2))))))
            SelfHolder350.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(2))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(4))))))
            SelfHolder351.SetValue(Me, CurveConverter2.ToNurbsCurve(New Line(ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(4))), ControlPointReader2.GetLocation(ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(Holder477.GetCurve(Me)), NumericConstants.GetInt(1))))))
        End If

        ' The origin for the final annotation is the same Holder481 point used as the base of the
        ' X and Y offset arrows.
        Dim orign As Point3d = PointReader.GetPoint(Holder481.GetCurve(Me))
        ' ox is offset from the origin by a vector built only from constants, so it does not
        ' follow the scale.
        Dim ox As Point3d = MidpointCalculator.Offset(orign, New Vector3d(NumericConstants.GetDouble(14), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13)))
        ' Only oy's first offset component is multiplied by the scale. As the scale changes, oy
        ' moves away from the origin while ox stays put.
        Dim oy As Point3d = MidpointCalculator.Offset(orign, New Vector3d(NumericConstants.GetDouble(172) * ScaleCalculator2.GetScale(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13)))

        ' The document is wrapped before the annotation is created. The annotation type is cast
        ' from a constant integer, and the plane and the three points computed above are passed
        ' in.
        SelfHolder352.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.FromDocument(doc)), CType(NumericConstants.GetInt(5), AnnotationType), pn, ox, orign, oy))
        ' The text here puts the string-table prefix before the number, unlike the suffix form
        ' used above. The number is the rounded length of the Holder478 curve.
        DrawingAttributeSetter.SetText(SelfHolder353.GetValue(Me), TextFormatter3.Concat(StringTable.GetString(78044), NumberFormatter.Format(SingletonHolder464.Round(CurveLengthCalculator.GetLength(Holder478.GetCurve(Me)), NumericConstants.GetInt(2)))))
    End Function
End Class
