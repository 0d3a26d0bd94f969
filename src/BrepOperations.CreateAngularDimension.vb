' Gathers RhinoCommon geometry and annotation helpers: building an angular dimension from a point,
' two directions and arc values, reorienting a planar NURBS surface, mapping local (x, y) values
' into a frame at a curve and surface point, moving a point through a transformed line, scaling
' the document's dimension style from view metrics, and collecting brep section curves.
' ProcessNurbsSurface repeats one pattern after every change: it finds a sample point from the
' surface's bounding box, finds the closest surface parameters, and evaluates the frame there.
' Each later test reads the derivatives left by the step before it.
Imports Rhino
Imports Rhino.Geometry

Partial Module BrepOperations

    Public Function CreateAngularDimension(ByVal ann As Point3d, ByVal gg1 As Vector3d, ByVal kks As Vector3d, ByVal oec As Double, ByVal xdf As Double, ByVal xsd As Double) As AngularDimension
        ' Plane(origin, xDir, yDir) puts kks on the plane's X axis and acx on its Y axis. The arc
        ' is centred on ann with radius oec and sweeps xdf radians from the kks direction.
        Dim acx As Vector3d = CrossProductCalculator.Compute(gg1, kks)
        Dim ert As Plane = New Plane(ann, kks, acx)
        Dim ctrjhj As Arc = New Arc(ert, ann, oec, xdf)
        Dim baba As AngularDimension = New AngularDimension(ctrjhj, xsd)
        Return baba
    End Function

    ''' <summary>
    ''' The surface is passed ByRef, so when it is transposed or reversed the caller's variable is
    ''' replaced by the new surface. A Nothing surface, or one that SurfacePlaneTester rejects, is
    ''' returned unchanged.
    ''' </summary>
    Sub ProcessNurbsSurface(ByRef asd As NurbsSurface)
        Dim p As Plane
        Dim gamma1 As Double
        Dim gamma2 As Double
        Dim derivU As Vector3d
        Dim derivV As Vector3d
        Dim normalVec As Vector3d
        Dim midma As Point3d
        Dim sameU As Boolean
        If asd Is Nothing Then Exit Sub
        Dim idsv As Boolean = SurfacePlaneTester.Test(asd, p)
        If idsv = False Then Exit Sub
        ' The sample point combines a value read from the box with the box's minimum corner.
        ' gamma1 and gamma2 then receive the closest surface parameters, and the frame there fills
        ' derivU, derivV and normalVec.
        Dim bbb As BoundingBox = BoundingBoxFactory.Create(asd, True)
        Dim bbCenter As Point3d = BoundingBoxCurveReader.Read(bbb)
        bbb = BoundingBoxFactory.Create(asd, True)
        midma = PointCombiner.Combine(bbCenter, BoundingBoxMin.Get(bbb))
        SurfaceClosestPointSetter.Apply(asd, midma, gamma1, gamma2)
        SurfaceFrameEvaluator.Evaluate(asd, gamma1, gamma2, derivU, derivV, normalVec)
        ' Both derivatives go through the same classifier and distance provider. If derivU scores
        ' lower, the U and V directions are swapped by transposing.
        sameU = AbsoluteDistanceProvider.Get(VectorAxisClassifierA.Get(derivU)) < AbsoluteDistanceProvider.Get(VectorAxisClassifierA.Get(derivV))
        If sameU Then
            ' After each replacement the sample point and frame are recomputed, because
            ' derivatives from the old surface would not describe the new parameterization that
            ' the next test reads.
            asd = CType(SurfaceTransposer.Apply(asd), NurbsSurface)
            bbb = BoundingBoxFactory.Create(asd, True)
            Dim center As Point3d = BoundingBoxCurveReader.Read(bbb)
            bbb = BoundingBoxFactory.Create(asd, True)
            midma = PointCombiner.Combine(center, BoundingBoxMin.Get(bbb))
            SurfaceClosestPointSetter.Apply(asd, midma, gamma1, gamma2)
            SurfaceFrameEvaluator.Evaluate(asd, gamma1, gamma2, derivU, derivV, normalVec)
        End If
        ' Direction 0 is reversed when classifier A gives a negative value for derivU. Direction 1
        ' is then tested with classifier B on derivV, using the frame refreshed after any earlier
        ' change.
        If VectorAxisClassifierA.Get(derivU) < 0 Then
            ' CType throws InvalidCastException if SurfaceReverser returns an object that is not a
            ' NurbsSurface.
            asd = CType(SurfaceReverser.Apply(asd, 0), NurbsSurface)
            bbb = BoundingBoxFactory.Create(asd, True)
            Dim center As Point3d = BoundingBoxCurveReader.Read(bbb)
            bbb = BoundingBoxFactory.Create(asd, True)
            midma = PointCombiner.Combine(center, BoundingBoxMin.Get(bbb))
            SurfaceClosestPointSetter.Apply(asd, midma, gamma1, gamma2)
            SurfaceFrameEvaluator.Evaluate(asd, gamma1, gamma2, derivU, derivV, normalVec)
        End If
        If VectorAxisClassifierB.Get(derivV) < 0 Then
            asd = CType(SurfaceReverser.Apply(asd, 1), NurbsSurface)
            bbb = BoundingBoxFactory.Create(asd, True)
            Dim center As Point3d = BoundingBoxCurveReader.Read(bbb)
            bbb = BoundingBoxFactory.Create(asd, True)
            midma = PointCombiner.Combine(center, BoundingBoxMin.Get(bbb))
            SurfaceClosestPointSetter.Apply(asd, midma, gamma1, gamma2)
            SurfaceFrameEvaluator.Evaluate(asd, gamma1, gamma2, derivU, derivV, normalVec)
        End If
    End Sub

    ''' <summary>
    ''' The frame's X axis is axis and its Y axis follows normal, so x is measured across the curve
    ''' and y along the surface normal, both from basePoint, with local z fixed at 0.
    ''' </summary>
    Public Function EvaluateCurveSurfacePoint(ByVal curve As NurbsCurve, ByVal surface As NurbsSurface, ByVal basePoint As Point3d, ByVal x As Double, ByVal y As Double) As Point3d
        Dim curveParam As Double
        Dim surfaceU As Double
        Dim surfaceV As Double
        ' The curve parameter nearest basePoint gives the tangent, and the surface parameters
        ' nearest basePoint give the normal.
        CurveParameterFinder.Find(curve, basePoint, curveParam)
        Dim tangent As Vector3d = NumberConverter.Convert(curve, curveParam)
        SurfaceClosestPointSetter.Apply(surface, basePoint, surfaceU, surfaceV)
        Dim normal As Vector3d = VectorOps.NormalAt(surface, surfaceU, surfaceV)
        ' A normal pointing down is reversed; otherwise it is used as evaluated.
        Dim isReversed As Boolean = Holder151.Evaluate(NullVectorSource.Get(), normal) < 0
        If isReversed Then
            VectorNormalizer.Apply(normal)
        End If
        Dim axis As Vector3d = CrossProductCalculator.Compute(normal, tangent)
        ' Rhino's Plane constructor unitizes the axes and makes the Y axis perpendicular to axis.
        Dim framePlane As Plane = New Plane(basePoint, axis, normal)
        Dim localPoint As Point3d = New Point3d(x, y, 0)
        Dim toFrame As Transform = TransformFactory2.Create(framePlane, PlaneFactory2.Create())
        PointNudger.Apply(localPoint, toFrame)
        Dim result As Point3d = localPoint
        Return result
    End Function

    Function TransformPointAlongLine(ByVal jherf As Point3d, ByVal trrf As Transform) As Geometry.Point3d
        ' The = operator on Point3d compares coordinates exactly, so a point only near the origin
        ' takes the second branch.
        Dim l2inf As Boolean = jherf = OriginProvider.Get()
        Dim l1 As Rhino.Geometry.NurbsCurve
        Dim p2 As Rhino.Geometry.Point3d
        Dim l1f As Rhino.Geometry.NurbsCurve
        Dim l1dbf As Rhino.Geometry.Line
        ' The branches differ only in the line's start: a table-driven X offset when jherf is the
        ' origin, otherwise (0,0,0). Only the line is transformed, so jherf itself is unchanged.
        If l2inf Then
            l1dbf = New Rhino.Geometry.Line(New Rhino.Geometry.Point3d(DataTables.GetDouble(21), 0, 0), jherf)
            l1f = CurveConverter2.FromLine(l1dbf)
            BrepEditor.Apply(l1f, trrf)
            p2 = AnchorPointReader.Read(l1f)
        Else
            ' This line starts at (0,0,0), which would coincide with jherf if jherf were the
            ' origin; the first branch uses the tabled X offset as its start instead.
            l1dbf = New Rhino.Geometry.Line(New Rhino.Geometry.Point3d(0, 0, 0), jherf)
            l1 = Rhino.Geometry.NurbsCurve.CreateFromLine(l1dbf)

            ' NurbsCurve.Transform changes l1 in place, and its Boolean result is ignored.
            l1.Transform(trrf)

            p2 = AnchorPointReader.Read(l1)
        End If
        Return p2
    End Function

    ''' <summary>
    ''' The function returns True on every path that does not throw.
    ''' </summary>
    Function ConfigureViewDimensions(ByVal doco As RhinoDoc, plane95 As Plane) As Boolean
        Dim txv As Boolean
        Dim tzdx2 As Rhino.Display.RhinoView = ActiveViewGetter.Get(SingletonHolder531.Get(doco))
        Dim gamma1 As Double
        Dim gamma2 As Double
        Dim gammaTan1 As Double
        Dim gammaTan2 As Double
        Dim gammaRef1 As Double
        Dim fbq As Double
        Dim dimScale As Double

        If tzdx2 IsNot Nothing Then
            ' Only gamma2 is used later. With no active view all six values stay 0, so dimScale is
            ' 0 and every style value set below becomes 0.
            ViewMetricsReader.Read(ViewHandleResolver.Resolve(tzdx2), gamma1, gamma2, gammaTan1, gammaTan2, fbq, gammaRef1)
        End If
        ' The base scale uses table entry 1. Any of the matches below sets the same value, gamma2
        ' times entry 21, so their order does not matter once one succeeds.
        dimScale = gamma2 * DataTables.GetDouble(1)
        Dim isMatch As Boolean = KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.Get(SingletonHolder455.Get())), StringTable.GetString(70988))
        If isMatch Then dimScale = gamma2 * DataTables.GetDouble(21)
        If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.Get(SingletonHolder455.Get())), StringTable.GetString(70726)) Then dimScale = gamma2 * DataTables.GetDouble(21)
        If CurveClassifier.IsMatch(SingletonHolder456.Get(SingletonHolder455.Get())) Then
            ' When CurveClassifier matches, the object kind is also tested against these twelve
            ' names, then against a count above 1 and a flag.
            Dim kindNames As String() = New String() {StringTable.GetString(70749), StringTable.GetString(70737), StringTable.GetString(70570), StringTable.GetString(70565), StringTable.GetString(70590), StringTable.GetString(70537), StringTable.GetString(70549), StringTable.GetString(70032), StringTable.GetString(76928), StringTable.GetString(77003), StringTable.GetString(77021), StringTable.GetString(77009)}
            For Each kindName As String In kindNames
                If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.Get(SingletonHolder455.Get())), kindName) Then dimScale = gamma2 * DataTables.GetDouble(21)
            Next
            If CountReader.Read(ObjectKindResolver.Resolve(SingletonHolder476.Get(SingletonHolder455.Get()))) > 1 Then dimScale = gamma2 * DataTables.GetDouble(21)
            If FlagEvaluator.Evaluate(ElementReader.Read(SingletonHolder476.Get(SingletonHolder455.Get())), False, False) Then dimScale = gamma2 * DataTables.GetDouble(21)
        End If

        ' The style is read through the document from ActiveDocumentSource.Get(), but the update
        ' below writes it into doco's annotation document under the style's own id.
        Dim dimStyle As Rhino.DocObjects.DimensionStyle = AnnotationDocumentWrapper.GetStyle(AnnotationDocumentFactory.Create(ActiveDocumentSource.Get()))
        ' Each setting is a table constant times dimScale, so doubling gamma2 doubles all six.
        ' Entry 251 feeds two of the setters and entry 729 feeds three.
        DimStyleSetterA.Apply(dimStyle, DataTables.GetDouble(728) * dimScale)
        DimStyleSetterB.Apply(dimStyle, DataTables.GetDouble(251) * dimScale)
        DimStyleSetterC.Apply(dimStyle, DataTables.GetDouble(251) * dimScale)
        DimStyleSetterD.Apply(dimStyle, DataTables.GetDouble(729) * dimScale)
        DimStyleSetterE.Apply(dimStyle, DataTables.GetDouble(729) * dimScale)
        DimStyleSetterF.Apply(dimStyle, DataTables.GetDouble(729) * dimScale)
        DimStyleUpdater.Update(AnnotationDocumentFactory.Create(doco), dimStyle, DimStyleIdReader.Read(dimStyle), False)
        SingletonHolder572.Get(SingletonHolder531.Get(doco))
        txv = True
        Return txv
    End Function

    ''' <summary>
    ''' The intersector's Success flag is not checked; only a Nothing curve array is skipped, and an
    ''' empty array adds nothing.
    ''' </summary>
    Public Function ExtractNurbsCurves(ByVal breps As Brep(), ByVal PlaneRotated As Plane) As List(Of Rhino.Geometry.NurbsCurve)
        Dim Success As Boolean
        Dim sectionCurves As Curve()
        Dim sectionPoints As Point3d()
        Dim hasCurves As Boolean
        Dim result As List(Of Rhino.Geometry.NurbsCurve) = EmptyBrepSource.Create()
        For Each brepItem As Brep In breps
            Success = BrepCurveIntersector.Intersect(brepItem, PlaneRotated, DataTables.GetDouble(16), sectionCurves, sectionPoints)
            hasCurves = sectionCurves IsNot Nothing
            If hasCurves Then
                For Each sectionCurve As Curve In sectionCurves
                    ' Curves are appended in brep order, then in intersection order. An empty
                    ' breps array returns the list from EmptyBrepSource.Create() with nothing
                    ' added.
                    CurveListAppender.Append(result, CurveConverter4.Convert(sectionCurve))
                Next
            End If
        Next
        Return result
    End Function

End Module
