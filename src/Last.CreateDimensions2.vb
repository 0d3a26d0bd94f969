' Builds the drawing objects for one Last instance from its stored geometry. A plane read from
' Holder347 yields three vectors, and stored points and curves supply the anchors. Each step
' creates an object with ArrowGeometryFactory, DimensionFactory, AnnotationFactory or
' CurveConverter2 and stores it through a SelfHolder field. Most such steps then pass a rounded,
' formatted value to DrawingAttributeSetter.Apply on the next-numbered SelfHolder. The Holder354
' and Holder356 curves go through the same sequence with opposite offset signs. Many holders are
' read, so they must be filled before this runs, and it may overwrite two diameter values before
' using them.
Imports Rhino
Imports Rhino.Geometry
Partial Public Class Last
#Region "Fonksiyonlar"

    ''' <summary>
    ''' The document a is used only to build the annotation document at the end; every other input
    ''' comes from this instance's holders.
    ''' </summary>
    Friend Function CreateDimensions2(ByVal a As RhinoDoc) As Object


        ' UX, UY and UZ all come from this one plane and are reused by every object below, so
        ' changing the plane moves all of them together.
        Dim plne As Plane = Holder347.GetValue(Me)
        Dim UZ As Vector3d = FrameVectorCalc.Compute(plne)
        Dim UY As Vector3d = PlaneAxisGetter.GetAxis(plne)
        Dim UX As Vector3d = NormalCalc.Compute(plne)


        ' The Holder214 arrow runs from its AnchorPointReader point to its PointReader point, with
        ' the unscaled GetDouble(13) constant as the offset argument and UY last; the Holder216
        ' arrow that follows uses the same sign.
        SelfHolder004.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder214.GetValue(Me)), PointReader.Read(Holder214.GetValue(Me)), UZ, NumericConstants.GetDouble(13), UY))
        ' The label value comes from EighthTagSource, rounded by SingletonHolder464.Round with
        ' GetInt(2) as its second argument, then formatted; every numeric label below uses the
        ' same round-then-format chain.
        DrawingAttributeSetter.Apply(SelfHolder005.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(EighthTagSource.GetTag(Me), NumericConstants.GetInt(2))))


        SelfHolder006.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder216.GetValue(Me)), PointReader.Read(Holder216.GetValue(Me)), UZ, NumericConstants.GetDouble(13), UY))
        DrawingAttributeSetter.Apply(SelfHolder007.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(NinthTagSource.GetTag(Me), NumericConstants.GetInt(2))))


        ' The factor handed to VectorScaler3.Scale is ScaleProvider's scale times OffsetSource1,
        ' so a scale of 2 and an offset of 3 pass 6 along with UX.
        Dim SholUX As Vector3d = VectorScaler3.Scale(ScaleProvider.GetScale(Me) * OffsetSource1.GetValue(Me), UX)
        Dim SholP As Point3d = MidpointCalculator.Compute(PointReader.Read(Holder214.GetValue(Me)), SholUX)


        ' Unlike the first Holder214 arrow, the offset here is scaled by ScaleCalculator2 and
        ' negated, and UX replaces UY as the last argument; the matching Holder216 arrow uses the
        ' positive value, so the two differ only in sign.
        SelfHolder008.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder214.GetValue(Me)), PointReader.Read(Holder214.GetValue(Me)), UZ, -ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(92), UX))
        ' The label shows the same OffsetSource1 value that scaled SholUX above.
        DrawingAttributeSetter.Apply(SelfHolder009.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(OffsetSource1.GetValue(Me), NumericConstants.GetInt(2))))


        Dim SholUXL As Vector3d = VectorScaler3.Scale(ScaleProvider.GetScale(Me) * OffsetSource2.GetValue(Me), UX)
        Dim SholPL As Point3d = MidpointCalculator.Compute(PointReader.Read(Holder216.GetValue(Me)), SholUXL)


        SelfHolder010.SetValue(Me, ArrowGeometryFactory.Create(AnchorPointReader.Read(Holder216.GetValue(Me)), PointReader.Read(Holder216.GetValue(Me)), UZ, ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(92), UX))
        DrawingAttributeSetter.Apply(SelfHolder011.GetValue(Me), NumberFormatter.Format(SingletonHolder464.Round(OffsetSource2.GetValue(Me), NumericConstants.GetInt(2))))


        ' doc, tdeger and temp are shared by the Holder354 and Holder356 passes; tdeger starts at
        ' 0 by default, and the evaluation uses whatever CurveParameterFinder.Find leaves in it.
        Dim doc As NurbsCurve
        Dim tdeger As Double
        Dim temp As Point3d

        ' The Holder354 curve is read as control points by index: a line from point 2 to point 1
        ' is built, and the parameter found on it for point 4 gives temp, so temp lies on the
        ' 2-to-1 line.
        Dim pl As Line = New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(1))))
        doc = CurveConverter2.ToNurbs(pl)
        CurveParameterFinder.Find(doc, ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(4))), tdeger)
        temp = CurvePointEvaluator.Evaluate(doc, tdeger)
        ' Both arrows of this pair end at temp: this one starts at point 2 with a positive scaled
        ' offset and takes CurveFactory2.Between(point 2, temp) as its last argument; the next
        ' starts at point 4 with a negative offset.
        SelfHolder012.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(2))), temp, UZ, ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(92), CurveFactory2.Between(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(2))), temp)))
        ' Labels for these control-point arrows append StringTable entry 77961 after the rounded
        ' number.
        DrawingAttributeSetter.Apply(SelfHolder013.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(ValueSource3.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77961)))


        SelfHolder014.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(4))), temp, UZ, -ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(13), CurveFactory2.Between(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(4))), temp)))
        DrawingAttributeSetter.Apply(SelfHolder015.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(ValueSource4.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77961)))


        ' Four segments chain control points 0, 2, 4, 1 and 5 in that order and are stored as
        ' NURBS curves in SelfHolder016 to SelfHolder019; the same chain for Holder356 goes to
        ' SelfHolder024 to SelfHolder027.
        pl = New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(0))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(2))))
        SelfHolder016.SetValue(Me, CurveConverter2.ToNurbs(pl))


        pl = New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(4))))
        SelfHolder017.SetValue(Me, CurveConverter2.ToNurbs(pl))


        pl = New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(4))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(1))))
        SelfHolder018.SetValue(Me, CurveConverter2.ToNurbs(pl))


        pl = New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(1))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(5))))
        SelfHolder019.SetValue(Me, CurveConverter2.ToNurbs(pl))


        ' Same construction as the Holder354 pass, reusing doc and tdeger, so temp is overwritten
        ' here and the Holder354 value is no longer available below.
        pl = New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(1))))
        doc = CurveConverter2.ToNurbs(pl)
        CurveParameterFinder.Find(doc, ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(4))), tdeger)
        temp = CurvePointEvaluator.Evaluate(doc, tdeger)
        ' The offset sign here is the opposite of the matching Holder354 arrow, and each later
        ' Holder356 arrow likewise flips the sign of its Holder354 counterpart.
        SelfHolder020.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(2))), temp, UZ, -ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(92), CurveFactory2.Between(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(2))), temp)))
        DrawingAttributeSetter.Apply(SelfHolder021.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(ValueSource7.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77961)))


        SelfHolder022.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(4))), temp, UZ, ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(13), CurveFactory2.Between(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(4))), temp)))
        DrawingAttributeSetter.Apply(SelfHolder023.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(ValueSource8.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77961)))


        pl = New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(0))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(2))))
        SelfHolder024.SetValue(Me, CurveConverter2.ToNurbs(pl))


        pl = New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(4))))
        SelfHolder025.SetValue(Me, CurveConverter2.ToNurbs(pl))


        pl = New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(4))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(1))))
        SelfHolder026.SetValue(Me, CurveConverter2.ToNurbs(pl))


        pl = New Line(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(1))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(5))))
        SelfHolder027.SetValue(Me, CurveConverter2.ToNurbs(pl))


        ' These arrows span control points directly, point 2 to point 0 and then point 5 to point
        ' 1, with no projected point involved.
        SelfHolder028.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(0))), UZ, -ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(92), CurveFactory2.Between(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(0))))))
        DrawingAttributeSetter.Apply(SelfHolder029.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(ValueSource1.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77961)))


        SelfHolder030.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(1))), UZ, -ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(92), CurveFactory2.Between(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder354.GetValue(Me)), NumericConstants.GetInt(1))))))
        DrawingAttributeSetter.Apply(SelfHolder031.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(ValueSource2.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77961)))


        SelfHolder032.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(0))), UZ, ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(92), CurveFactory2.Between(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(2))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(0))))))
        DrawingAttributeSetter.Apply(SelfHolder033.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(ValueSource5.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77961)))


        ' This 5-to-1 arrow scales the GetDouble(83) constant, where its Holder354 counterpart
        ' uses GetDouble(92).
        SelfHolder034.SetValue(Me, ArrowGeometryFactory.Create(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(1))), UZ, ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(83), CurveFactory2.Between(ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(5))), ControlPointReader2.ReadLocation(ControlPointFinder2.Find(ControlPointSelector.Select(Holder356.GetValue(Me)), NumericConstants.GetInt(1))))))
        DrawingAttributeSetter.Apply(SelfHolder035.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(ValueSource6.GetValue(Me), NumericConstants.GetInt(2))), StringTable.GetString(77961)))


        ' A diameter equal to the GetDouble(13) constant is replaced by the GetDouble(16) constant
        ' before the dimension is built, so both the created object and the label test see the
        ' replaced value; the check is an exact floating-point equality.
        If DiameterSource1.GetValue(Me) = NumericConstants.GetDouble(13) Then DiameterSetter1.SetValue(Me, NumericConstants.GetDouble(16))

        ' The dimension takes the Holder214 point with UZ and UX; its last argument divides the
        ' scale factor by the GetDouble(713) constant, while the Holder216 dimension divides by
        ' GetDouble(534).
        SelfHolder036.SetValue(Me, DimensionFactory.Create(PointReader.Read(Holder214.GetValue(Me)), UZ, UX, ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(16), DiameterSource1.GetValue(Me), ScaleCalculator2.GetFactor(Me) / NumericConstants.GetDouble(713)))

        ' When the diameter equals the GetDouble(16) constant, which includes any value replaced
        ' above, the label shows the formatted GetInt(0) integer; otherwise the diameter is
        ' multiplied by GetDouble(32), divided by GetDouble(31), rounded and formatted. Both
        ' branches append StringTable entry 77967.
        If DiameterSource1.GetValue(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.Apply(SelfHolder037.GetValue(Me), TextFormatter3.Join(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(77967)))
        Else
            DrawingAttributeSetter.Apply(SelfHolder037.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(DiameterSource1.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(77967)))
        End If

        ' This comes after the Holder214 dimension and before the Holder216 one, so any change it
        ' makes to UZ reaches only the later dimension.
        VectorNormalizer.Normalize(UZ)


        ' Same replacement rule as for the first diameter, applied to DiameterSource2 through
        ' DiameterSetter2.
        If DiameterSource2.GetValue(Me) = NumericConstants.GetDouble(13) Then DiameterSetter2.SetValue(Me, NumericConstants.GetDouble(16))


        SelfHolder038.SetValue(Me, DimensionFactory.Create(PointReader.Read(Holder216.GetValue(Me)), UZ, UX, ScaleCalculator2.GetFactor(Me) * NumericConstants.GetDouble(16), DiameterSource2.GetValue(Me), ScaleCalculator2.GetFactor(Me) / NumericConstants.GetDouble(534)))
        If DiameterSource2.GetValue(Me) = NumericConstants.GetDouble(16) Then
            DrawingAttributeSetter.Apply(SelfHolder039.GetValue(Me), TextFormatter3.Join(IntFormatter.Format(NumericConstants.GetInt(0)), StringTable.GetString(77967)))
        Else
            DrawingAttributeSetter.Apply(SelfHolder039.GetValue(Me), TextFormatter3.Join(NumberFormatter.Format(SingletonHolder464.Round(DiameterSource2.GetValue(Me) * NumericConstants.GetDouble(32) / NumericConstants.GetDouble(31), NumericConstants.GetInt(2))), StringTable.GetString(77967)))
        End If


        Dim secCenter_point As Point3d
        ' The point is taken on the Holder358 curve, passing to PointAt the length from
        ' CurveLengthCalculator divided by the GetDouble(1) constant as the parameter.
        secCenter_point = CurveParameterPoint.PointAt(Holder358.GetValue(Me), CurveLengthCalculator.GetLength(Holder358.GetValue(Me)) / NumericConstants.GetDouble(1))
        Dim doc45 As Point3d
        Dim pt10 As Point3d

        ' doc45 is built from the centre point and UX, and pt10 from the centre point and the
        ' Between vector from the centre to doc45 scaled by the GetDouble(58) constant, so both
        ' points derive from the same centre.
        doc45 = MidpointCalculator.Compute(secCenter_point, UX)
        pt10 = MidpointCalculator.Compute(secCenter_point, VectorScaler3.Scale(NumericConstants.GetDouble(58), CurveFactory2.Between(secCenter_point, doc45)))
        ' This is the only use of the document a: it is wrapped for AnnotationFactory, and the
        ' annotation type is GetInt(5) cast to AnnotationType, laid out in plne with the three
        ' points.
        SelfHolder040.SetValue(Me, AnnotationFactory.Create(AnnotationDocumentWrapper.Wrap(AnnotationDocumentFactory.Create(a)), CType(NumericConstants.GetInt(5), AnnotationType), plne, doc45, secCenter_point, pt10))
        ' Unlike the other labels, StringTable entry 77954 comes before the rounded
        ' LabelValueSource number rather than after it.
        DrawingAttributeSetter.Apply(SelfHolder041.GetValue(Me), TextFormatter3.Join(StringTable.GetString(77954), NumberFormatter.Format(SingletonHolder464.Round(LabelValueSource.GetValue(Me), NumericConstants.GetInt(2)))))
    End Function

#End Region

End Class
