Imports Rhino
Imports Rhino.Geometry

Partial Public Class Bottom

    ''' <summary>
    ''' Builds the primary annotation set and stores each piece in its numbered holder. It covers an
    ''' overall dimension between the two outlines, two aligned dimensions and three edges per
    ''' outline, and four option dimensions. Sizes and offsets are multiplied by
    ''' SingletonHolder468's value for the current model, so they scale with it.
    ''' </summary>
    Friend Function BuildPrimaryGeometry(doc As RhinoDoc) As Boolean
        Dim result As Boolean
        ' The dimensions are built along this plane's X axis. The Y axis and the normal are
        ' computed alongside it, but nothing below reads them.
        Dim basePlane As Plane = ControlPointReader3.Read(Me)
        ' Only xAxis goes on from here. Every ArrowGeometryFactory and DimensionFactory call in
        ' this method takes this same vector, so changing the plane changes the direction of the
        ' overall, aligned and option dimensions together.
        Dim xAxis As Vector3d = FrameVectorCalc.GetXAxis(basePlane)
        Dim yAxis As Vector3d = PlaneAxisGetter.GetYAxis(basePlane)
        Dim zAxis As Vector3d = NormalCalc.GetNormal(basePlane)
        ' The model is fetched once, so every offset and size in this method uses the same scale
        ' value.
        Dim model As Last = SingletonHolder456.GetValue(SingletonHolder455.GetValue())

        'Overall dimension
        SingletonHolder171.SetValue(Me, ArrowGeometryFactory.Create(PointReader.GetPoint(CurveReader3.Read(Me)), PointReader.GetPoint(SurfaceReader.Read(Me)), xAxis, SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(33), CurveFactory2.Create(PointReader.GetPoint(CurveReader3.Read(Me)), PointReader.GetPoint(SurfaceReader.Read(Me)))))
        ' The label text is written through SingletonHolder172, the holder numbered after the one
        ' that stores the dimension. Every block below keeps this pairing, so adding or moving a
        ' block means shifting both numbers together.
        DrawingAttributeSetter.SetText(SingletonHolder172.GetValue(Me), NumberFormatter.ToText(SingletonHolder464.RoundValue(MeasureReader0.Read(Me), NumericConstants.GetInt(2))))

        'First outline, dimension 0 - 2
        Dim cp As ControlPoint = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(0))
        ' ControlPointFinder2 picks the control point with the given index from the first
        ' outline's points. cp is reused for every lookup, so each location has to be copied into
        ' its own Point3d, which is a structure, before the next Find overwrites cp.
        Dim dimStart1 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(2))
        Dim dimEnd1 As Point3d = ControlPointReader2.GetLocation(cp)
        ' All four aligned dimensions use the same offset: the model scale times constant 83,
        ' negated. Changing one without the others puts them at different distances.
        Dim dimOffset1 As Double = -SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(83)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(0))
        Dim guideStart1 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(2))
        ' The guide curve runs between the same two control points as the dimension, and both are
        ' read again here. If you change a dimension's endpoints, change the guide's endpoints to
        ' match.
        SingletonHolder173.SetValue(Me, ArrowGeometryFactory.Create(dimStart1, dimEnd1, xAxis, dimOffset1, CurveFactory2.Create(guideStart1, ControlPointReader2.GetLocation(cp))))
        ' The label text is not measured from dimStart1 and dimEnd1. It is MeasureReader1's value,
        ' rounded by SingletonHolder464 with 2 as the precision argument, turned into text, and
        ' then joined with string 79494 as a suffix. If the control points move and the stored
        ' measure does not, the label and the drawn dimension can disagree.
        DrawingAttributeSetter.SetText(SingletonHolder174.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(MeasureReader1.Read(Me), NumericConstants.GetInt(2))), StringTable.GetString(79494)))

        'First outline, dimension 4 - 1
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(4))
        ' This block repeats the 0 - 2 block with indices 4 and 1. It stores into holders 175 and
        ' 176 and takes its label from MeasureReader2 instead of MeasureReader1.
        Dim dimStart2 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(1))
        Dim dimEnd2 As Point3d = ControlPointReader2.GetLocation(cp)
        ' This is computed the same way as dimOffset1, so both aligned dimensions on this outline
        ' sit at the same distance from their points.
        Dim dimOffset2 As Double = -SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(83)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(4))
        Dim guideStart2 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(1))
        ' Endpoint order matters here: the dimension runs from index 4 to index 1. Swapping the
        ' start and end while keeping the same negated offset hands ArrowGeometryFactory a
        ' different combination of direction and offset.
        SingletonHolder175.SetValue(Me, ArrowGeometryFactory.Create(dimStart2, dimEnd2, xAxis, dimOffset2, CurveFactory2.Create(guideStart2, ControlPointReader2.GetLocation(cp))))
        DrawingAttributeSetter.SetText(SingletonHolder176.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(MeasureReader2.Read(Me), NumericConstants.GetInt(2))), StringTable.GetString(79494)))

        'First outline, edges
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(0))
        ' The three edges form a chain, 0 - 2, 2 - 4 and 4 - 1, and each one starts where the
        ' previous one ended. Changing index 2 or index 4 therefore moves two edges at once.
        Dim lineStart1 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(2))
        ' New Line only stores the two endpoints; no curve exists until CurveConverter2 builds one
        ' below.
        Dim edge As Line = New Line(lineStart1, ControlPointReader2.GetLocation(cp))
        ' Each edge is converted to a curve before storing, so the holder receives a curve rather
        ' than the Line value.
        SingletonHolder177.SetValue(Me, CurveConverter2.ToCurve(edge))
        ' The 2 - 4 edge is the only edge on this outline without a matching aligned dimension.
        ' The 0 - 2 and 4 - 1 edges share their endpoints with the two dimensions above.
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(2))
        Dim lineStart2 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(4))
        edge = New Line(lineStart2, ControlPointReader2.GetLocation(cp))
        SingletonHolder178.SetValue(Me, CurveConverter2.ToCurve(edge))
        ' The 4 - 1 edge covers the same span as the second aligned dimension, which keeps the
        ' drawn edge and its dimension aligned.
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(4))
        Dim lineStart3 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(CurveReader3.Read(Me)), NumericConstants.GetInt(1))
        edge = New Line(lineStart3, ControlPointReader2.GetLocation(cp))
        SingletonHolder179.SetValue(Me, CurveConverter2.ToCurve(edge))

        'Second outline, dimension 2 - 0
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(2))
        ' The second outline comes from SurfaceReader and uses the same indices as the first, but
        ' in reverse order: 2 to 0 instead of 0 to 2, and later 1 to 4 instead of 4 to 1. The
        ' negated offset stays the same as on the first outline.
        Dim dimStart3 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(0))
        Dim dimEnd3 As Point3d = ControlPointReader2.GetLocation(cp)
        Dim dimOffset3 As Double = -SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(83)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(2))
        Dim guideStart3 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(0))
        ' These go into holders 180 and 181, and the label comes from MeasureReader3.
        SingletonHolder180.SetValue(Me, ArrowGeometryFactory.Create(dimStart3, dimEnd3, xAxis, dimOffset3, CurveFactory2.Create(guideStart3, ControlPointReader2.GetLocation(cp))))
        DrawingAttributeSetter.SetText(SingletonHolder181.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(MeasureReader3.Read(Me), NumericConstants.GetInt(2))), StringTable.GetString(79494)))

        'Second outline, dimension 1 - 4
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(1))
        ' This block mirrors the 4 - 1 block of the first outline with its endpoints reversed. It
        ' stores into holders 182 and 183 and takes its label from MeasureReader4.
        Dim dimStart4 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(4))
        Dim dimEnd4 As Point3d = ControlPointReader2.GetLocation(cp)
        Dim dimOffset4 As Double = -SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(83)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(1))
        Dim guideStart4 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(4))
        SingletonHolder182.SetValue(Me, ArrowGeometryFactory.Create(dimStart4, dimEnd4, xAxis, dimOffset4, CurveFactory2.Create(guideStart4, ControlPointReader2.GetLocation(cp))))
        DrawingAttributeSetter.SetText(SingletonHolder183.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(MeasureReader4.Read(Me), NumericConstants.GetInt(2))), StringTable.GetString(79494)))

        'Second outline, edges
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(0))
        ' The edges of the second outline keep the forward order 0 - 2, 2 - 4 and 4 - 1, even
        ' though its dimensions above were reversed. They are stored in holders 184, 185 and 186.
        Dim lineStart4 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(2))
        edge = New Line(lineStart4, ControlPointReader2.GetLocation(cp))
        SingletonHolder184.SetValue(Me, CurveConverter2.ToCurve(edge))
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(2))
        Dim lineStart5 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(4))
        edge = New Line(lineStart5, ControlPointReader2.GetLocation(cp))
        SingletonHolder185.SetValue(Me, CurveConverter2.ToCurve(edge))
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(4))
        Dim lineStart6 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SurfaceReader.Read(Me)), NumericConstants.GetInt(1))
        edge = New Line(lineStart6, ControlPointReader2.GetLocation(cp))
        SingletonHolder186.SetValue(Me, CurveConverter2.ToCurve(edge))

        'Option dimensions
        If OptionReader1.Read(Me) = NumericConstants.GetDouble(13) Then OptionWriter1.Write(Me, NumericConstants.GetDouble(16))
        ' The rewrite just before this call has to come first. Without it, an option holding the
        ' constant 13 value would reach DimensionFactory unchanged and then fall into the
        ' scaled-label branch instead of the zero label. The comparison is exact Double equality,
        ' so only that exact value is rewritten. The dimension is anchored at the first outline's
        ' base point, and its size is the model scale times the constant 16 value. That is the
        ' same constant the option is rewritten to, but the two uses are unrelated
        ' multiplications.
        SingletonHolder187.SetValue(Me, DimensionFactory.Create(PointReader.GetPoint(CurveReader3.Read(Me)), xAxis, NullVectorSource.GetValue(), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(16), -OptionReader1.Read(Me), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(10)))
        ' The constant 16 value is labelled as integer zero plus the suffix instead of going
        ' through the scaling below. Every value that arrived as the constant 13 value lands in
        ' this branch too.
        If OptionReader1.Read(Me) = NumericConstants.GetDouble(16) Then
            ' Option labels use string 79492 as their suffix, not the 79494 used by the aligned
            ' labels, so the two groups can be relabelled independently.
            DrawingAttributeSetter.SetText(SingletonHolder188.GetValue(Me), TextFormatter3.Join(IntFormatter.ToText(NumericConstants.GetInt(0)), StringTable.GetString(79492)))
        Else
            ' The label scales the option by constant 32 over constant 31 and then rounds it with
            ' 2 as the precision argument. It reads the option unnegated, even though the
            ' dimension above received it negated.
            DrawingAttributeSetter.SetText(SingletonHolder188.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(OptionReader1.Read(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(79492)))
        End If

        ' The option is read again after this write, both for the dimension and for the comparison
        ' below. Both depend on the new value being visible through OptionReader2 right away.
        If OptionReader2.Read(Me) = NumericConstants.GetDouble(13) Then OptionWriter2.Write(Me, NumericConstants.GetDouble(16))
        ' The label for this dimension goes through holder 190, the one after holder 189 that
        ' stores it, which keeps the same pairing as the aligned dimensions.
        SingletonHolder189.SetValue(Me, DimensionFactory.Create(PointReader.GetPoint(SurfaceReader.Read(Me)), xAxis, NullVectorSource.GetValue(), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(16), OptionReader2.Read(Me), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(10)))
        ' Second-outline options are passed to DimensionFactory unnegated, while first-outline
        ' options are negated. The label branch checks the raw value either way.
        If OptionReader2.Read(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonHolder190.GetValue(Me), TextFormatter3.Join(IntFormatter.ToText(NumericConstants.GetInt(0)), StringTable.GetString(79492)))
        Else
            DrawingAttributeSetter.SetText(SingletonHolder190.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(OptionReader2.Read(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(79492)))
        End If

        ' This block is the third option pair and is stored in holders 191 and 192. As with the
        ' other options, the rewrite, the dimension and the label must stay in this order.
        If OptionReader3.Read(Me) = NumericConstants.GetDouble(13) Then OptionWriter3.Write(Me, NumericConstants.GetDouble(16))
        ' This pair uses the anchor point of the first outline instead of its base point. The sign
        ' is still negated, because the sign follows the outline and not the point.
        SingletonHolder191.SetValue(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(CurveReader3.Read(Me)), xAxis, NullVectorSource.GetValue(), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(16), -OptionReader3.Read(Me), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(10)))
        If OptionReader3.Read(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonHolder192.GetValue(Me), TextFormatter3.Join(IntFormatter.ToText(NumericConstants.GetInt(0)), StringTable.GetString(79492)))
        Else
            DrawingAttributeSetter.SetText(SingletonHolder192.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(OptionReader3.Read(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(79492)))
        End If

        ' The fourth option uses the second outline's anchor point and passes the option
        ' unnegated. Together with the three blocks above, this covers each outline at both its
        ' base point and its anchor point.
        If OptionReader4.Read(Me) = NumericConstants.GetDouble(13) Then OptionWriter4.Write(Me, NumericConstants.GetDouble(16))
        SingletonHolder193.SetValue(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(SurfaceReader.Read(Me)), xAxis, NullVectorSource.GetValue(), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(16), OptionReader4.Read(Me), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(10)))
        If OptionReader4.Read(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonHolder194.GetValue(Me), TextFormatter3.Join(IntFormatter.ToText(NumericConstants.GetInt(0)), StringTable.GetString(79492)))
        Else
            DrawingAttributeSetter.SetText(SingletonHolder194.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(OptionReader4.Read(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(79492)))
        End If
        Return result
    End Function

    ''' <summary>
    ''' Builds the same set as BuildPrimaryGeometry, but against the secondary plane and the
    ''' secondary outlines, with its own label suffixes and holders 195 to 216. There is no overall
    ''' dimension between the two outlines here.
    ''' </summary>
    Friend Function BuildSecondaryGeometry(doc As RhinoDoc) As Boolean
        Dim result As Boolean
        ' The dimensions here run along the secondary plane's X axis, not the primary one. Passing
        ' the wrong axis would still build dimensions, just in the wrong direction.
        Dim basePlane As Plane = SecondaryPlaneReader.Read(Me)
        ' The axes are derived exactly as in BuildPrimaryGeometry, but from SecondaryPlaneReader.
        ' Only xAxis is passed on to the factories.
        Dim xAxis As Vector3d = FrameVectorCalc.GetXAxis(basePlane)
        Dim yAxis As Vector3d = PlaneAxisGetter.GetYAxis(basePlane)
        Dim zAxis As Vector3d = NormalCalc.GetNormal(basePlane)
        ' The model is fetched through the same two holders as in BuildPrimaryGeometry, so both
        ' methods scale by the same SingletonHolder468 value whenever the same model is current.
        Dim model As Last = SingletonHolder456.GetValue(SingletonHolder455.GetValue())

        'First outline, dimension 0 - 2
        Dim cp As ControlPoint = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(0))
        ' Without an overall dimension, this 0 - 2 block is the first thing stored: holders 195
        ' and 196, with its label from MeasureReader5. The indices and offset match the primary
        ' method's first aligned dimension.
        Dim dimStart1 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(2))
        Dim dimEnd1 As Point3d = ControlPointReader2.GetLocation(cp)
        ' This is the same negated model scale times constant 83 as in the primary method, so
        ' primary and secondary aligned dimensions sit at equal distances.
        Dim dimOffset1 As Double = -SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(83)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(0))
        Dim guideStart1 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(2))
        SingletonHolder195.SetValue(Me, ArrowGeometryFactory.Create(dimStart1, dimEnd1, xAxis, dimOffset1, CurveFactory2.Create(guideStart1, ControlPointReader2.GetLocation(cp))))
        ' Secondary labels use their own suffix strings instead of the primary ones. Keep these
        ' separate when copying blocks between the two methods.
        DrawingAttributeSetter.SetText(SingletonHolder196.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(MeasureReader5.Read(Me), NumericConstants.GetInt(2))), StringTable.GetString(79515)))

        'First outline, dimension 4 - 1
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(4))
        ' This is the 4 - 1 dimension of the secondary first outline. It stores into holders 197
        ' and 198 and takes its label from MeasureReader6.
        Dim dimStart2 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(1))
        Dim dimEnd2 As Point3d = ControlPointReader2.GetLocation(cp)
        Dim dimOffset2 As Double = -SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(83)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(4))
        Dim guideStart2 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(1))
        SingletonHolder197.SetValue(Me, ArrowGeometryFactory.Create(dimStart2, dimEnd2, xAxis, dimOffset2, CurveFactory2.Create(guideStart2, ControlPointReader2.GetLocation(cp))))
        DrawingAttributeSetter.SetText(SingletonHolder198.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(MeasureReader6.Read(Me), NumericConstants.GetInt(2))), StringTable.GetString(79515)))

        'First outline, edges
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(0))
        ' This is the same 0 - 2, 2 - 4, 4 - 1 edge chain as the primary first outline, stored in
        ' holders 199, 200 and 201.
        Dim lineStart1 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(2))
        Dim edge As Line = New Line(lineStart1, ControlPointReader2.GetLocation(cp))
        SingletonHolder199.SetValue(Me, CurveConverter2.ToCurve(edge))
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(2))
        Dim lineStart2 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(4))
        edge = New Line(lineStart2, ControlPointReader2.GetLocation(cp))
        SingletonHolder200.SetValue(Me, CurveConverter2.ToCurve(edge))
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(4))
        Dim lineStart3 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondaryCurveReader.Read(Me)), NumericConstants.GetInt(1))
        edge = New Line(lineStart3, ControlPointReader2.GetLocation(cp))
        SingletonHolder201.SetValue(Me, CurveConverter2.ToCurve(edge))

        'Second outline, dimension 2 - 0
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(2))
        ' As in the primary method, the second outline's dimensions reverse their endpoints: 2 to
        ' 0 here and 1 to 4 next. This one stores into holders 202 and 203 and takes its label
        ' from MeasureReader7.
        Dim dimStart3 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(0))
        Dim dimEnd3 As Point3d = ControlPointReader2.GetLocation(cp)
        Dim dimOffset3 As Double = -SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(83)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(2))
        Dim guideStart3 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(0))
        SingletonHolder202.SetValue(Me, ArrowGeometryFactory.Create(dimStart3, dimEnd3, xAxis, dimOffset3, CurveFactory2.Create(guideStart3, ControlPointReader2.GetLocation(cp))))
        DrawingAttributeSetter.SetText(SingletonHolder203.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(MeasureReader7.Read(Me), NumericConstants.GetInt(2))), StringTable.GetString(79515)))

        'Second outline, dimension 1 - 4
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(1))
        ' This one stores into holders 204 and 205 and takes its label from MeasureReader8, the
        ' last aligned measure this method uses.
        Dim dimStart4 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(4))
        Dim dimEnd4 As Point3d = ControlPointReader2.GetLocation(cp)
        Dim dimOffset4 As Double = -SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(83)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(1))
        Dim guideStart4 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(4))
        SingletonHolder204.SetValue(Me, ArrowGeometryFactory.Create(dimStart4, dimEnd4, xAxis, dimOffset4, CurveFactory2.Create(guideStart4, ControlPointReader2.GetLocation(cp))))
        DrawingAttributeSetter.SetText(SingletonHolder205.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(MeasureReader8.Read(Me), NumericConstants.GetInt(2))), StringTable.GetString(79515)))

        'Second outline, edges
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(0))
        ' The second-outline edges keep the forward 0 - 2, 2 - 4, 4 - 1 order and are stored in
        ' holders 206, 207 and 208.
        Dim lineStart4 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(2))
        edge = New Line(lineStart4, ControlPointReader2.GetLocation(cp))
        SingletonHolder206.SetValue(Me, CurveConverter2.ToCurve(edge))
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(2))
        Dim lineStart5 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(4))
        edge = New Line(lineStart5, ControlPointReader2.GetLocation(cp))
        SingletonHolder207.SetValue(Me, CurveConverter2.ToCurve(edge))
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(4))
        Dim lineStart6 As Point3d = ControlPointReader2.GetLocation(cp)
        cp = ControlPointFinder2.Find(ControlPointSelector.GetPoints(SecondarySurfaceReader.Read(Me)), NumericConstants.GetInt(1))
        edge = New Line(lineStart6, ControlPointReader2.GetLocation(cp))
        SingletonHolder208.SetValue(Me, CurveConverter2.ToCurve(edge))

        'Option dimensions
        If OptionReader5.Read(Me) = NumericConstants.GetDouble(13) Then OptionWriter5.Write(Me, NumericConstants.GetDouble(16))
        ' Secondary option labels use string 79513, separate from the 79515 on secondary aligned
        ' labels and from both primary suffixes. This first option is anchored at the first
        ' outline's base point and is negated, like its primary counterpart.
        SingletonHolder209.SetValue(Me, DimensionFactory.Create(PointReader.GetPoint(SecondaryCurveReader.Read(Me)), xAxis, NullVectorSource.GetValue(), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(16), -OptionReader5.Read(Me), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(10)))
        If OptionReader5.Read(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonHolder210.GetValue(Me), TextFormatter3.Join(IntFormatter.ToText(NumericConstants.GetInt(0)), StringTable.GetString(79513)))
        Else
            ' The scaling and the rounding with 2 as the precision argument are the same as in the
            ' primary labels. The option is read unnegated even though the dimension above
            ' received it negated.
            DrawingAttributeSetter.SetText(SingletonHolder210.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(OptionReader5.Read(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(79513)))
        End If

        ' The order of the option blocks differs from the primary method. Here the second option
        ' uses the first outline's anchor point, where the primary second option used the second
        ' outline's base point. Holder 211 therefore matches primary holder 191's role, not 189's,
        ' which matters when copying blocks between the two methods.
        If OptionReader6.Read(Me) = NumericConstants.GetDouble(13) Then OptionWriter6.Write(Me, NumericConstants.GetDouble(16))
        SingletonHolder211.SetValue(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(SecondaryCurveReader.Read(Me)), xAxis, NullVectorSource.GetValue(), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(16), -OptionReader6.Read(Me), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(10)))
        If OptionReader6.Read(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonHolder212.GetValue(Me), TextFormatter3.Join(IntFormatter.ToText(NumericConstants.GetInt(0)), StringTable.GetString(79513)))
        Else
            DrawingAttributeSetter.SetText(SingletonHolder212.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(OptionReader6.Read(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(79513)))
        End If

        ' This option is anchored at the second outline's base point and passed unnegated, the
        ' role primary holder 189 plays. Its label goes through holder 214.
        If OptionReader7.Read(Me) = NumericConstants.GetDouble(13) Then OptionWriter7.Write(Me, NumericConstants.GetDouble(16))
        SingletonHolder213.SetValue(Me, DimensionFactory.Create(PointReader.GetPoint(SecondarySurfaceReader.Read(Me)), xAxis, NullVectorSource.GetValue(), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(16), OptionReader7.Read(Me), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(10)))
        If OptionReader7.Read(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonHolder214.GetValue(Me), TextFormatter3.Join(IntFormatter.ToText(NumericConstants.GetInt(0)), StringTable.GetString(79513)))
        Else
            DrawingAttributeSetter.SetText(SingletonHolder214.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(OptionReader7.Read(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(79513)))
        End If

        ' The last option pair uses the second outline's anchor point, unnegated, and stores into
        ' holders 215 and 216, the highest holder this method writes.
        If OptionReader8.Read(Me) = NumericConstants.GetDouble(13) Then OptionWriter8.Write(Me, NumericConstants.GetDouble(16))
        SingletonHolder215.SetValue(Me, DimensionFactory.Create(AnchorPointReader.GetPoint(SecondarySurfaceReader.Read(Me)), xAxis, NullVectorSource.GetValue(), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(16), OptionReader8.Read(Me), SingletonHolder468.GetValue(model) * NumericConstants.GetDouble(10)))
        If OptionReader8.Read(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.SetText(SingletonHolder216.GetValue(Me), TextFormatter3.Join(IntFormatter.ToText(NumericConstants.GetInt(0)), StringTable.GetString(79513)))
        Else
            ' The label uses the same constant 32 over constant 31 scaling and the same precision
            ' argument 2 as the other option labels, so all eight option labels format alike apart
            ' from their suffix.
            DrawingAttributeSetter.SetText(SingletonHolder216.GetValue(Me), TextFormatter3.Join(NumberFormatter.ToText(SingletonHolder464.RoundValue(OptionReader8.Read(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(79513)))
        End If
        Return result
    End Function

End Class
