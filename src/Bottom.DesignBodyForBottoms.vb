' Builds the bottom plate geometry for this Bottom and stores it, along with a lower part and, for
' one kind, an extra body, through writer helpers on Me. First it cuts the outer or profile curve
' and the inner curve with the bottom plane. Those sections, contour connectors and the ribs form
' a network surface, which is sliced to make fillet curves. A second, larger network built from
' the full curves is extended and offset by the last job's thickness into bottomBrep. A
' kind-specific chain then splits the main, inner and outer bodies against bottomBrep and joins
' the chosen pieces. Ribs and the lower part are changed in place on Me, so the order of the steps
' matters.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Bottom

    ''' <summary>
    ''' Gets its result through side effects on Me and lastJob, written by the Writer helpers; the
    ''' Boolean only reports the outcome. Exits after a split that leaves too few pieces, and exits
    ''' for an invalid bottom plate, return the GetInt(0)-based expression. Only the path that
    ''' reaches the final line returns the GetInt(2)-based one.
    ''' </summary>
    Public Function DesignBodyForBottoms(ByVal doc As RhinoDoc) As Boolean
        ' Writes a status text, taken by id from StringTable, before any geometry work starts.
        ConsoleOutput.WriteLine(StringTable.GetString(77039))
        ' lastJob supplies the scale factor for the extension and shift distances, the thickness
        ' and offset for the plate offset, and the heel and toe points. In the settings route it
        ' also supplies the body and shell that receive the joined result.
        Dim lastJob As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())

        Dim splitCurves As Curve()
        ' The kind test is turned into 1 or 0 and compared with a table constant. Which curve gets
        ' split, the outer curve or the profile curve, therefore depends on whether the kind
        ' matches GetDouble(21).
        If If(BottomKinds.GetKind(Me) = NumericConstants.GetDouble(21), 1, 0) = NumericConstants.GetInt(0) Then
            ' The plane surface uses the bottom plane with the same interval on both directions,
            ' so it is a square cutter centred on that plane. GetDouble(16) is the tolerance
            ' passed to every split and intersection in this method.
            splitCurves = CurveSplitter3.Split(ObjectNameReader.GetOuterCurve(Me), New PlaneSurface(ControlPointReader3.GetBottomPlane(Me), New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12)), New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12))), NumericConstants.GetDouble(16))
        Else
            splitCurves = CurveSplitter3.Split(ProfileSource2.GetProfileCurve(Me), New PlaneSurface(ControlPointReader3.GetBottomPlane(Me), New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12)), New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12))), NumericConstants.GetDouble(16))
        End If

        Dim outerSection As NurbsCurve
        ' Of the two split pieces picked by the table indices, the one whose bounding box reaches
        ' farther in X becomes outerSection. For example, piece maxima of 140 and 60 keep the 140
        ' piece. If the split returns fewer pieces than the indices expect, the array access
        ' throws before any geometry is stored.
        If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(splitCurves(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(splitCurves(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
            outerSection = CurveConverter3.ToNurbsCurve(splitCurves(NumericConstants.GetInt(0)))
        Else
            outerSection = CurveConverter3.ToNurbsCurve(splitCurves(NumericConstants.GetInt(2)))
        End If

        ' splitCurves is reused for the inner curve. The outer pieces are no longer needed because
        ' outerSection already holds the chosen piece as a NurbsCurve.
        splitCurves = CurveSplitter3.Split(InnerCurveReader.GetInnerCurve(Me), New PlaneSurface(ControlPointReader3.GetBottomPlane(Me), New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12)), New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12))), NumericConstants.GetDouble(16))

        Dim innerSection As NurbsCurve
        ' The same X-extent rule as for the outer curve picks the inner piece. Both sections are
        ' therefore taken from the same side of the bottom plane, so the network spans a single
        ' region.
        If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(splitCurves(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(splitCurves(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
            innerSection = CurveConverter3.ToNurbsCurve(splitCurves(NumericConstants.GetInt(0)))
        Else
            innerSection = CurveConverter3.ToNurbsCurve(splitCurves(NumericConstants.GetInt(2)))
        End If

        ' innerSection stays apart from outerSection: the connectors below end on the inner
        ' section, the ribs snap to the outer one, and each enters the first network once.

        Dim connectorCurves As List(Of Curve) = CurveListFactory.Create()
        ' parameter and pointOnInner are ByRef targets filled by the helper calls. They are reused
        ' for every contour and rib below, so each value is valid only until the next call
        ' overwrites it.
        Dim parameter As Double
        Dim pointOnInner As Point3d

        ' Each contour curve yields one straight connector. It runs from the outer-section point
        ' nearest the contour's start to the inner-section point nearest the contour itself, so
        ' the connector count equals the contour count.
        For Each contourCurve As NurbsCurve In ContourCurvesReader.GetContourCurves(Me)
            ' ClosestPoint writes the curve parameter of the nearest point into parameter. PointAt
            ' on the next line turns that parameter back into a 3D point on outerSection.
            CurveParameterFinder.ClosestPoint(outerSection, PointReader.GetStartPoint(contourCurve), parameter)
            Dim pointOnOuter As Point3d = CurvePointEvaluator.PointAt(outerSection, parameter)
            ' Only the first output point, the point on innerSection, is kept. The second output
            ' is a throwaway Point3d.
            ClosestPoints.Find(innerSection, contourCurve, pointOnInner, New Point3d())
            Dim connector As NurbsCurve = CurveConverter2.FromLine(New Line(pointOnOuter, pointOnInner))
            ' A connector whose start tangent has a component below the GetDouble(13) threshold is
            ' reversed. This gives all connectors the same sense along that axis, which keeps
            ' neighbouring network curves consistently oriented.
            If VectorAxisClassifierC.GetComponent(CurveTangentProvider.GetTangentAtStart(connector)) < NumericConstants.GetDouble(13) Then
                CurveDisposer.Reverse(connector)
            End If
            CurveListAdder.Add(connectorCurves, connector)
        Next

        Dim closestPoint As Point3d

        ' The first rib is snapped to outerSection. Its control point at index GetInt(0) is
        ' replaced by the nearest section point, so the rib meets the section exactly and the
        ' network has no gap where they cross.
        CurveParameterFinder.ClosestPoint(outerSection, PointReader.GetStartPoint(CurveReader3.GetFirstRib(Me)), parameter)
        closestPoint = CurvePointEvaluator.PointAt(outerSection, parameter)
        CurveSegmentDivider.SetPoint(ControlPointSelector.GetPoints(CurveReader3.GetFirstRib(Me)), NumericConstants.GetInt(0), closestPoint)
        ' The orientation test runs after the snap, so it uses the tangent of the already moved
        ' curve. The rib object held by Me is changed in place and keeps both the snap and any
        ' reversal after this method returns.
        If VectorAxisClassifierC.GetComponent(CurveTangentProvider.GetTangentAtStart(CurveReader3.GetFirstRib(Me))) < NumericConstants.GetDouble(13) Then
            CurveDisposer.Reverse(CurveReader3.GetFirstRib(Me))
        End If

        ' The second, third and fourth ribs get the same snap-and-orient treatment against
        ' outerSection as the first. Any rib added to the network must go through these steps
        ' first.
        CurveParameterFinder.ClosestPoint(outerSection, PointReader.GetStartPoint(SurfaceReader.GetSecondRib(Me)), parameter)
        closestPoint = CurvePointEvaluator.PointAt(outerSection, parameter)
        CurveSegmentDivider.SetPoint(ControlPointSelector.GetPoints(SurfaceReader.GetSecondRib(Me)), NumericConstants.GetInt(0), closestPoint)
        If VectorAxisClassifierC.GetComponent(CurveTangentProvider.GetTangentAtStart(SurfaceReader.GetSecondRib(Me))) < NumericConstants.GetDouble(13) Then
            CurveDisposer.Reverse(SurfaceReader.GetSecondRib(Me))
        End If

        CurveParameterFinder.ClosestPoint(outerSection, PointReader.GetStartPoint(ThirdRibReader.GetThirdRib(Me)), parameter)
        closestPoint = CurvePointEvaluator.PointAt(outerSection, parameter)
        CurveSegmentDivider.SetPoint(ControlPointSelector.GetPoints(ThirdRibReader.GetThirdRib(Me)), NumericConstants.GetInt(0), closestPoint)
        If VectorAxisClassifierC.GetComponent(CurveTangentProvider.GetTangentAtStart(ThirdRibReader.GetThirdRib(Me))) < NumericConstants.GetDouble(13) Then
            CurveDisposer.Reverse(ThirdRibReader.GetThirdRib(Me))
        End If

        CurveParameterFinder.ClosestPoint(outerSection, PointReader.GetStartPoint(FourthRibReader.GetFourthRib(Me)), parameter)
        closestPoint = CurvePointEvaluator.PointAt(outerSection, parameter)
        CurveSegmentDivider.SetPoint(ControlPointSelector.GetPoints(FourthRibReader.GetFourthRib(Me)), NumericConstants.GetInt(0), closestPoint)
        If VectorAxisClassifierC.GetComponent(CurveTangentProvider.GetTangentAtStart(FourthRibReader.GetFourthRib(Me))) < NumericConstants.GetDouble(13) Then
            CurveDisposer.Reverse(FourthRibReader.GetFourthRib(Me))
        End If

        ' networkCurves collects the curves for the first network surface. pointCount is the
        ' control-point count every rib rebuild uses, so the ribs share one parameterization.
        Dim networkCurves As List(Of NurbsCurve) = EmptyBrepSource.CreateCurveList()
        Dim pointCount As Integer = NumericConstants.GetInt(11)

        For Each connectorCurve As Curve In connectorCurves
            ' Assigning to the loop variable only changes the local copy. The converted curve is
            ' what goes into networkCurves.
            connectorCurve = CurveConverter4.ToNurbsCurve(connectorCurve)
            NurbsCurveListAdder.Add(networkCurves, connectorCurve)
        Next

        ' innerSection and outerSection each enter this network once, after the connectors. This
        ' is the separation the comment above the connector loop requires.
        NurbsCurveListAdder.Add(networkCurves, innerSection)
        NurbsCurveListAdder.Add(networkCurves, outerSection)
        ' Each rib is converted, then rebuilt with pointCount points and degree GetInt(1) before
        ' it is added. Passing the raw ribs instead would give the network curves of mixed
        ' structure.
        NurbsCurveListAdder.Add(networkCurves, CurveOffsetter.Rebuild(CurveConverter4.ToNurbsCurve(CurveReader3.GetFirstRib(Me)), pointCount, NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0))
        NurbsCurveListAdder.Add(networkCurves, CurveOffsetter.Rebuild(CurveConverter4.ToNurbsCurve(SurfaceReader.GetSecondRib(Me)), pointCount, NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0))
        NurbsCurveListAdder.Add(networkCurves, CurveOffsetter.Rebuild(CurveConverter4.ToNurbsCurve(ThirdRibReader.GetThirdRib(Me)), pointCount, NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0))
        NurbsCurveListAdder.Add(networkCurves, CurveOffsetter.Rebuild(CurveConverter4.ToNurbsCurve(FourthRibReader.GetFourthRib(Me)), pointCount, NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0))

        Dim networkError As Integer = NumericConstants.GetInt(0)
        ' This network surface is used only for slicing in the loop below; the final bottom
        ' surface comes from the second network. networkError is reset first because
        ' CreateNetworkSurface writes its error code into it.
        Dim networkSurface As NurbsSurface = BrepMatchFinder.CreateNetworkSurface(networkCurves, NumericConstants.GetInt(2), NumericConstants.GetDouble(96), NumericConstants.GetDouble(96), ToleranceProvider.GetTolerance(doc), networkError)

        ' The axis from the Bottom's axis start to axis end is intersected with the plane from
        ' CurveOptionFactory.GetPlane. Point A of the first intersection event becomes the far end
        ' of axisLine. If the axis misses that plane, the item lookup fails.
        Dim axisCurve As NurbsCurve = CurveConverter2.FromLine(New Line(AxisStartReader.GetAxisStart(Me), AxisEndReader.GetAxisEnd(Me)))
        Dim axisPoint As Point3d = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(axisCurve, CurveOptionFactory.GetPlane(), NumericConstants.GetDouble(16)), NumericConstants.GetInt(0)))
        ' axisLine runs from the bottom plane's origin to the axis hit point. Dividing it into
        ' divisionCount segments gives the base points of the slice planes.
        Dim axisLine As New Line(PointFactory2.GetOrigin(ControlPointReader3.GetBottomPlane(Me)), axisPoint)
        Dim divisionCount As Integer = NumericConstants.GetInt(14)
        Dim divisionPoints As Point3d() = Nothing
        CurveSampler.DivideByCount(CurveConverter2.FromLine(axisLine), divisionCount, NumericConstants.GetInt(0) <> 0, divisionPoints)

        ' The start direction is a fixed line from the world origin. The end direction is the unit
        ' axis vector rotated by GetDouble(129) about NullVectorSource.GetAxis().
        Dim startDirectionCurve As NurbsCurve = CurveConverter2.FromLine(New Line(OriginProvider.GetOrigin(), New Point3d(NumericConstants.GetDouble(21), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13))))
        Dim rotatedDirection As Vector3d = CurveFactory2.Subtract(AxisStartReader.GetAxisStart(Me), AxisEndReader.GetAxisEnd(Me))
        VectorZeroTest.Unitize(rotatedDirection)
        VectorMath.Rotate(rotatedDirection, NumericConstants.GetDouble(129), NullVectorSource.GetAxis())
        Dim endDirectionCurve As NurbsCurve = CurveConverter2.FromLine(New Line(OriginProvider.GetOrigin(), rotatedDirection))
        ' Tweening the two direction lines gives divisionCount - GetInt(2) curves. Each tween's
        ' direction is used as a slice normal, so the slices turn gradually from the fixed
        ' direction toward the rotated axis direction as they move along axisLine.
        Dim tweenCurves As Curve() = TweenCurveFactory.Create(startDirectionCurve, endDirectionCurve, divisionCount - NumericConstants.GetInt(2))

        Dim filletCurves As List(Of NurbsCurve) = EmptyBrepSource.CreateCurveList()
        Dim sliceCurves As Curve() = Nothing
        Dim slicePoints As Point3d() = Nothing

        ' sliceIndex picks a base point and a tween curve with the same index. The upper bound
        ' divisionCount - GetInt(4) keeps the index inside both arrays.
        For sliceIndex As Integer = NumericConstants.GetInt(0) To divisionCount - NumericConstants.GetInt(4) Step NumericConstants.GetInt(2)
            Dim sliceNormal As Vector3d = CurveDirectionReader.GetDirection(tweenCurves(sliceIndex))
            Dim slicePlane As New Plane(divisionPoints(sliceIndex), sliceNormal)
            ' Each slice plane becomes a square planar brep of the same size as the bottom-plane
            ' cutter, large enough to cross the whole network surface.
            Dim sliceBrep As Brep = PlaneSurfaceFactory.ToBrep(New PlaneSurface(slicePlane, New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12)), New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12))))

            ' The intersection fills sliceCurves with the curves where this slice meets the
            ' network surface. The Nothing argument discards the intersection points.
            BrepIntersector.Intersect(sliceBrep, BrepSelector2.FromSurface(networkSurface), NumericConstants.GetDouble(16), sliceCurves, Nothing)

            Dim firstCurve As NurbsCurve
            Dim secondCurve As NurbsCurve
            ' The slice curve whose bounding box reaches higher in Y becomes firstCurve. For
            ' example, maxima of 35 and -20 make the 35 curve first. The points on the outer curve
            ' are ordered the same way below, so each bridge stays on its own side.
            If PointYReader2.GetY(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(sliceCurves(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > PointYReader2.GetY(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(sliceCurves(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                firstCurve = sliceCurves(NumericConstants.GetInt(0))
                secondCurve = sliceCurves(NumericConstants.GetInt(2))
            Else
                firstCurve = sliceCurves(NumericConstants.GetInt(2))
                secondCurve = sliceCurves(NumericConstants.GetInt(0))
            End If

            ' Both curves are reversed when their start is lower than their end, so each one runs
            ' downward and ends at its lowest point. The bridge below begins at that lowest point.
            If CoordinateZ.GetZ(PointReader.GetStartPoint(firstCurve)) < CoordinateZ.GetZ(AnchorPointReader.GetEndPoint(firstCurve)) Then
                CurveDisposer.Reverse(firstCurve)
            End If
            If CoordinateZ.GetZ(PointReader.GetStartPoint(secondCurve)) < CoordinateZ.GetZ(AnchorPointReader.GetEndPoint(secondCurve)) Then
                CurveDisposer.Reverse(secondCurve)
            End If

            ' The outer curve is intersected with the same slice brep. sliceCurves is overwritten
            ' with overlap output that is not used, and slicePoints receives the crossing points.
            CurveSplitter4.Intersect(ObjectNameReader.GetOuterCurve(Me), sliceBrep, NumericConstants.GetDouble(16), sliceCurves, slicePoints)

            Dim firstPoint As Point3d
            Dim secondPoint As Point3d
            ' The crossing points are ordered by Y with the same rule as the curves, pairing the
            ' higher-Y point with firstCurve.
            If PointYReader2.GetY(slicePoints(NumericConstants.GetInt(0))) > PointYReader2.GetY(slicePoints(NumericConstants.GetInt(2))) Then
                firstPoint = slicePoints(NumericConstants.GetInt(0))
                secondPoint = slicePoints(NumericConstants.GetInt(2))
            Else
                firstPoint = slicePoints(NumericConstants.GetInt(2))
                secondPoint = slicePoints(NumericConstants.GetInt(0))
            End If

            ' A slice is skipped when either curve ends below its matching outer point, because
            ' the bridge must run downward from the curve end to that point. For example, an end
            ' at Z 12 over a point at Z 5 is kept; an end at Z 3 drops the whole slice. Both sides
            ' are always skipped together, so fillets stay in pairs.
            If CoordinateZ.GetZ(AnchorPointReader.GetEndPoint(firstCurve)) < CoordinateZ.GetZ(firstPoint) Then
                Continue For
            End If
            If CoordinateZ.GetZ(AnchorPointReader.GetEndPoint(secondCurve)) < CoordinateZ.GetZ(secondPoint) Then
                Continue For
            End If

            ' The bridge is interpolated from the curve's lower end to the outer-curve point. Its
            ' start tangent comes from CurveDirectionReader.GetDirection(firstCurve) and its end
            ' tangent is a zero vector.
            Dim firstBridgePoints(NumericConstants.GetInt(4) - 1) As Point3d
            firstBridgePoints(NumericConstants.GetInt(0)) = AnchorPointReader.GetEndPoint(firstCurve)
            firstBridgePoints(NumericConstants.GetInt(2)) = firstPoint
            Dim firstBridge As Curve = CurveInterpolator.Interpolate(firstBridgePoints, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(0), CurveKnotStyle), CurveDirectionReader.GetDirection(firstCurve), New Vector3d())

            Dim firstJoinCurves(NumericConstants.GetInt(4) - 1) As Curve
            firstJoinCurves(NumericConstants.GetInt(0)) = firstCurve
            firstJoinCurves(NumericConstants.GetInt(2)) = firstBridge
            ' The section curve and its bridge are joined into one curve. Only the first join
            ' result is kept, so this relies on the two pieces meeting within the tolerance.
            Dim firstFillet As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(firstJoinCurves, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0)))
            ' The fillet is rebuilt to the same pointCount-style structure as the ribs so it can
            ' sit in the second network alongside them.
            firstFillet = CurveOffsetter.Rebuild(firstFillet, NumericConstants.GetInt(11), NumericConstants.GetInt(1), NumericConstants.GetInt(2) <> 0)

            ' The second side repeats the first side's bridge, join and rebuild, using secondCurve
            ' and secondPoint.
            Dim secondBridgePoints(NumericConstants.GetInt(4) - 1) As Point3d
            secondBridgePoints(NumericConstants.GetInt(0)) = AnchorPointReader.GetEndPoint(secondCurve)
            secondBridgePoints(NumericConstants.GetInt(2)) = secondPoint
            Dim secondBridge As Curve = CurveInterpolator.Interpolate(secondBridgePoints, NumericConstants.GetInt(1), CType(NumericConstants.GetInt(0), CurveKnotStyle), CurveDirectionReader.GetDirection(secondCurve), New Vector3d())

            Dim secondJoinCurves(NumericConstants.GetInt(4) - 1) As Curve
            secondJoinCurves(NumericConstants.GetInt(0)) = secondCurve
            secondJoinCurves(NumericConstants.GetInt(2)) = secondBridge
            Dim secondFillet As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(secondJoinCurves, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0)))
            secondFillet = CurveOffsetter.Rebuild(secondFillet, NumericConstants.GetInt(11), NumericConstants.GetInt(1), NumericConstants.GetInt(2) <> 0)

            ' Both fillets are reversed before storage, flipping the direction the join produced
            ' before they enter the second network.
            CurveDisposer.Reverse(firstFillet)
            CurveDisposer.Reverse(secondFillet)
            NurbsCurveListAdder.Add(filletCurves, firstFillet)
            NurbsCurveListAdder.Add(filletCurves, secondFillet)
        Next

        ' Stores a join of the full inner and outer curves on the Bottom. Nothing later in this
        ' method reads it.
        JoinedCurveWriter.SetJoinedCurve(Me, CurveJoiner.Join(InnerCurveReader.GetInnerCurve(Me), ObjectNameReader.GetOuterCurve(Me)))

        ' The connectors are rebuilt against the full inner and outer curves rather than the
        ' sections, because the second network spans the whole curves. The list is replaced so the
        ' section-based connectors are not reused.
        connectorCurves = CurveListFactory.Create()
        Dim innerPoint As Point3d

        For Each contourCurve As NurbsCurve In ContourCurvesReader.GetContourCurves(Me)
            CurveParameterFinder.ClosestPoint(ObjectNameReader.GetOuterCurve(Me), PointReader.GetStartPoint(contourCurve), parameter)
            Dim outerPoint As Point3d = CurvePointEvaluator.PointAt(ObjectNameReader.GetOuterCurve(Me), parameter)
            ClosestPoints.Find(InnerCurveReader.GetInnerCurve(Me), contourCurve, innerPoint, New Point3d())
            Dim connector As NurbsCurve = CurveConverter2.FromLine(New Line(outerPoint, innerPoint))
            If VectorAxisClassifierC.GetComponent(CurveTangentProvider.GetTangentAtStart(connector)) < NumericConstants.GetDouble(13) Then
                CurveDisposer.Reverse(connector)
            End If
            CurveListAdder.Add(connectorCurves, connector)
        Next

        ' The first and second ribs are snapped again, this time to the full outer curve, which
        ' moves their snapped control point a second time. The fifth rib takes the place of the
        ' third and fourth in this network.
        CurveParameterFinder.ClosestPoint(ObjectNameReader.GetOuterCurve(Me), PointReader.GetStartPoint(CurveReader3.GetFirstRib(Me)), parameter)
        closestPoint = CurvePointEvaluator.PointAt(ObjectNameReader.GetOuterCurve(Me), parameter)
        CurveSegmentDivider.SetPoint(ControlPointSelector.GetPoints(CurveReader3.GetFirstRib(Me)), NumericConstants.GetInt(0), closestPoint)
        If VectorAxisClassifierC.GetComponent(CurveTangentProvider.GetTangentAtStart(CurveReader3.GetFirstRib(Me))) < NumericConstants.GetDouble(13) Then
            CurveDisposer.Reverse(CurveReader3.GetFirstRib(Me))
        End If

        CurveParameterFinder.ClosestPoint(ObjectNameReader.GetOuterCurve(Me), PointReader.GetStartPoint(SurfaceReader.GetSecondRib(Me)), parameter)
        closestPoint = CurvePointEvaluator.PointAt(ObjectNameReader.GetOuterCurve(Me), parameter)
        CurveSegmentDivider.SetPoint(ControlPointSelector.GetPoints(SurfaceReader.GetSecondRib(Me)), NumericConstants.GetInt(0), closestPoint)
        If VectorAxisClassifierC.GetComponent(CurveTangentProvider.GetTangentAtStart(SurfaceReader.GetSecondRib(Me))) < NumericConstants.GetDouble(13) Then
            CurveDisposer.Reverse(SurfaceReader.GetSecondRib(Me))
        End If

        CurveParameterFinder.ClosestPoint(ObjectNameReader.GetOuterCurve(Me), PointReader.GetStartPoint(FifthRibReader.GetFifthRib(Me)), parameter)
        closestPoint = CurvePointEvaluator.PointAt(ObjectNameReader.GetOuterCurve(Me), parameter)
        CurveSegmentDivider.SetPoint(ControlPointSelector.GetPoints(FifthRibReader.GetFifthRib(Me)), NumericConstants.GetInt(0), closestPoint)
        If VectorAxisClassifierC.GetComponent(CurveTangentProvider.GetTangentAtStart(FifthRibReader.GetFifthRib(Me))) < NumericConstants.GetDouble(13) Then
            CurveDisposer.Reverse(FifthRibReader.GetFifthRib(Me))
        End If

        ' The second network list holds the rebuilt fifth, first and second ribs, the full inner
        ' and outer curves, the new connectors and every fillet collected by the slice loop.
        pointCount = NumericConstants.GetInt(11)
        networkCurves = EmptyBrepSource.CreateCurveList()
        NurbsCurveListAdder.Add(networkCurves, CurveOffsetter.Rebuild(CurveConverter4.ToNurbsCurve(FifthRibReader.GetFifthRib(Me)), pointCount, NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0))
        NurbsCurveListAdder.Add(networkCurves, CurveOffsetter.Rebuild(CurveConverter4.ToNurbsCurve(CurveReader3.GetFirstRib(Me)), pointCount, NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0))
        NurbsCurveListAdder.Add(networkCurves, CurveOffsetter.Rebuild(CurveConverter4.ToNurbsCurve(SurfaceReader.GetSecondRib(Me)), pointCount, NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0))
        NurbsCurveListAdder.Add(networkCurves, InnerCurveReader.GetInnerCurve(Me))
        NurbsCurveListAdder.Add(networkCurves, ObjectNameReader.GetOuterCurve(Me))

        For Each connectorCurve As Curve In connectorCurves
            connectorCurve = CurveConverter4.ToNurbsCurve(connectorCurve)
            NurbsCurveListAdder.Add(networkCurves, connectorCurve)
        Next

        For Each filletCurve As NurbsCurve In filletCurves
            filletCurve = CurveConverter4.ToNurbsCurve(filletCurve)
            NurbsCurveListAdder.Add(networkCurves, filletCurve)
        Next

        networkError = NumericConstants.GetInt(0)
        ' Unlike the first network, this call passes table constants in place of the document
        ' tolerance for its last two settings.
        Dim bottomSurface As Surface = BrepMatchFinder.CreateNetworkSurface(networkCurves, NumericConstants.GetInt(2), NumericConstants.GetDouble(96), NumericConstants.GetDouble(21), NumericConstants.GetDouble(13), networkError)

        ' Two iso sides of the surface are extended by the job scale times GetDouble(28). The
        ' distance grows with the scale, so the surface still overhangs the bodies it must later
        ' split.
        Dim extendedSurface As Surface = IsoCurveFactory.Extend(bottomSurface, CType(NumericConstants.GetInt(5), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0)
        extendedSurface = IsoCurveFactory.Extend(extendedSurface, CType(NumericConstants.GetInt(7), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0)

        Dim uParameter As Double
        Dim vParameter As Double
        ' The u and v of the surface point nearest the world origin mark where the normal is
        ' sampled to pick the offset direction.
        SurfaceClosestPointSetter.ClosestPoint(extendedSurface, OriginProvider.GetOrigin(), uParameter, vParameter)

        Dim bottomBrep As Brep
        ' The sign of one normal component decides the offset direction, so the offset moves the
        ' same physical way whichever way the surface faces. For example, a thickness of 4 and an
        ' offset of 1.5 give a distance of 2.5, negated when the component is not below the
        ' threshold.
        If VectorAxisClassifierA.GetComponent(VectorOps.NormalAt(extendedSurface, uParameter, vParameter)) < NumericConstants.GetDouble(13) Then
            bottomBrep = BrepSelector2.FromSurface(CurveOffsetter2.Offset(extendedSurface, ThicknessReader.GetThickness(lastJob) - OffsetReader.GetOffset(lastJob), NumericConstants.GetDouble(21)))
        Else
            bottomBrep = BrepSelector2.FromSurface(CurveOffsetter2.Offset(extendedSurface, -(ThicknessReader.GetThickness(lastJob) - OffsetReader.GetOffset(lastJob)), NumericConstants.GetDouble(21)))
        End If

        ' The first face is split at the u parameter of its point nearest a fixed point. The split
        ' result replaces bottomBrep, and every branch below uses this replacement.
        SurfaceClosestPointSetter.ClosestPoint(FaceItemReader.GetFace(FaceListReader.GetFaces(bottomBrep), NumericConstants.GetInt(0)), New Point3d(NumericConstants.GetDouble(12), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13)), uParameter, vParameter)
        bottomBrep = FaceSplitter.Split(FaceItemReader.GetFace(FaceListReader.GetFaces(bottomBrep), NumericConstants.GetInt(0)), NumericConstants.GetInt(0), uParameter, NumericConstants.GetDouble(16))

        ' Kind GetDouble(58) enters this branch and also the separate block after the chain, so it
        ' gets both a bottom plate and an extra body.
        If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(13) Or BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) Then
            ' The cutting plane passes through the point of the outer body nearest the origin. Its
            ' normal is the outer body's first face normal at the parameters (GetDouble(13),
            ' GetDouble(13)), and its size is set by the interval from GetDouble(43) to
            ' GetDouble(29).
            CuttingPlaneWriter.SetCuttingPlane(Me, PlaneSurfaceFactory.ToBrep(New PlaneSurface(New Plane(BrepClosestPoint.Find(OuterBodyReader.GetOuterBody(Me), OriginProvider.GetOrigin()), VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(OuterBodyReader.GetOuterBody(Me)), NumericConstants.GetInt(0)), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13))), New Interval(NumericConstants.GetDouble(43), NumericConstants.GetDouble(29)), New Interval(NumericConstants.GetDouble(43), NumericConstants.GetDouble(29)))))

            ' Both the main body and the outer body are split by the splitter. In each case the
            ' piece with the smaller minimum X is kept, duplicated so later splits do not change
            ' the pieces array.
            Dim pieces As Brep() = BrepSplitter.Split(MainBodyReader.GetMainBody(Me), SplitterBodyReader.GetSplitter(Me), NumericConstants.GetDouble(16))
            Dim mainPart As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                mainPart = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            Else
                mainPart = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            End If

            pieces = BrepSplitter.Split(OuterBodyReader.GetOuterBody(Me), SplitterBodyReader.GetSplitter(Me), NumericConstants.GetDouble(16))
            Dim outerPart As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                outerPart = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            Else
                outerPart = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            End If

            pieces = BrepSplitter.Split(bottomBrep, SplitterBodyReader.GetSplitter(Me), NumericConstants.GetDouble(16))
            ' smallestX is an Integer and takes the rounded X of the winner, so later pieces are
            ' compared against a rounded value. For example, after a piece at -12.4 it holds -12,
            ' and a later piece at -12.3 still passes -12.3 < -12 and replaces it. bottomPart
            ' stays Nothing if no piece beats the start value.
            Dim smallestX As Integer = NumericConstants.GetInt(37)
            Dim bottomPart As Brep = Nothing
            For pieceIndex As Integer = NumericConstants.GetInt(0) To pieces.Length - 1 Step NumericConstants.GetInt(2)
                Dim piece As Brep = pieces(pieceIndex)
                If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0))) < smallestX Then
                    smallestX = CInt(SingletonHolder465.Round(PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0)))))
                    bottomPart = ShellHolder013.Duplicate(piece)
                End If
            Next

            ' mainPart and outerPart are each split by bottomBrep. Here the piece with the larger
            ' minimum X is kept, the reverse of the splitter choice above.
            pieces = BrepSplitter.Split(mainPart, bottomBrep, NumericConstants.GetDouble(16))
            Dim mainUpper As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                mainUpper = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            Else
                mainUpper = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            End If

            pieces = BrepSplitter.Split(outerPart, bottomBrep, NumericConstants.GetDouble(16))
            Dim outerUpper As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                outerUpper = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            Else
                outerUpper = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            End If

            ' Splitting bottomPart by the main body, the piece that starts lower in Z becomes the
            ' lower part.
            pieces = BrepSplitter.Split(bottomPart, MainBodyReader.GetMainBody(Me), NumericConstants.GetDouble(16))
            If CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2))))
            Else
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0))))
            End If

            ' The pieces come from the lower part as it stood before this loop. Inside the loop
            ' each new Z record overwrites the stored lower part, so the piece with the highest
            ' rounded maximum Z is what remains.
            pieces = BrepSplitter.Split(LowerPartReader.GetLowerPart(Me), OuterBodyReader.GetOuterBody(Me), NumericConstants.GetDouble(16))
            Dim highestZ As Integer = NumericConstants.GetInt(630)
            For pieceIndex As Integer = NumericConstants.GetInt(0) To pieces.Length - 1 Step NumericConstants.GetInt(2)
                Dim piece As Brep = pieces(pieceIndex)
                If CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0))) > highestZ Then
                    highestZ = CInt(SingletonHolder465.Round(CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0)))))
                    LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(piece))
                End If
            Next

            Dim joinTwoEdges As Boolean = NumericConstants.GetInt(0) <> 0
            ' When the lower part has more edges than GetInt(5), its top and bottom boundaries are
            ' each made of two edges. joinTwoEdges then switches on the pairing and joining below.
            If EdgeCountReader.GetCount(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me))) > NumericConstants.GetInt(5) Then
                joinTwoEdges = NumericConstants.GetInt(2) <> 0
            End If

            Dim highestEdgeZ As Double = NumericConstants.GetDouble(37)
            Dim highestEdge As Curve = Nothing
            Dim highestEdgeIndex As Integer
            ' Finds the edge whose lowest point is highest. Its index is kept so the second search
            ' can skip it.
            For edgeIndex As Integer = NumericConstants.GetInt(0) To EdgeCountReader.GetCount(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me))) - NumericConstants.GetInt(2) Step NumericConstants.GetInt(2)
                If CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex), NumericConstants.GetInt(2) <> 0))) > highestEdgeZ Then
                    highestEdgeZ = CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex), NumericConstants.GetInt(2) <> 0)))
                    highestEdge = CurveConverter4.ToNurbsCurve(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex))
                    highestEdgeIndex = edgeIndex
                End If
            Next

            Dim lowestEdgeZ As Double = NumericConstants.GetDouble(36)
            Dim lowestEdge As Curve = Nothing
            Dim lowestEdgeIndex As Integer
            ' Finds the edge whose highest point is lowest, the counterpart of the top-edge
            ' search.
            For edgeIndex As Integer = NumericConstants.GetInt(0) To EdgeCountReader.GetCount(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me))) - NumericConstants.GetInt(2) Step NumericConstants.GetInt(2)
                If CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex), NumericConstants.GetInt(2) <> 0))) < lowestEdgeZ Then
                    lowestEdgeZ = CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex), NumericConstants.GetInt(2) <> 0)))
                    lowestEdge = CurveConverter4.ToNurbsCurve(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex))
                    lowestEdgeIndex = edgeIndex
                End If
            Next

            If joinTwoEdges Then
                highestEdgeZ = NumericConstants.GetDouble(37)
                Dim secondHighestEdge As Curve = Nothing
                ' Repeats the top search with the first winner's index skipped to find the second
                ' top edge. The two are joined and rebuilt with GetInt(3) points, so the top
                ' boundary is a single curve.
                For edgeIndex As Integer = NumericConstants.GetInt(0) To EdgeCountReader.GetCount(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me))) - NumericConstants.GetInt(2) Step NumericConstants.GetInt(2)
                    If edgeIndex = highestEdgeIndex Then
                        Continue For
                    End If
                    If CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex), NumericConstants.GetInt(2) <> 0))) > highestEdgeZ Then
                        highestEdgeZ = CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex), NumericConstants.GetInt(2) <> 0)))
                        secondHighestEdge = CurveConverter4.ToNurbsCurve(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex))
                    End If
                Next

                Dim highJoinCurves(NumericConstants.GetInt(4) - 1) As Curve
                highJoinCurves(NumericConstants.GetInt(0)) = highestEdge
                highJoinCurves(NumericConstants.GetInt(2)) = secondHighestEdge
                highestEdge = CurveArrayFactory.Join(highJoinCurves, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))
                highestEdge = CurveOffsetter.Rebuild(highestEdge, NumericConstants.GetInt(3), NumericConstants.GetInt(1), NumericConstants.GetInt(2) <> 0)

                lowestEdgeZ = NumericConstants.GetDouble(36)
                Dim secondLowestEdge As Curve = Nothing
                ' Does the same for the bottom boundary, skipping the lowest edge's index and
                ' joining it with the runner-up.
                For edgeIndex As Integer = NumericConstants.GetInt(0) To EdgeCountReader.GetCount(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me))) - NumericConstants.GetInt(2) Step NumericConstants.GetInt(2)
                    If edgeIndex = lowestEdgeIndex Then
                        Continue For
                    End If
                    If CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex), NumericConstants.GetInt(2) <> 0))) < lowestEdgeZ Then
                        lowestEdgeZ = CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex), NumericConstants.GetInt(2) <> 0)))
                        secondLowestEdge = CurveConverter4.ToNurbsCurve(EdgeItemReader.GetEdge(EdgeListReader.GetEdges(LowerPartReader.GetLowerPart(Me)), edgeIndex))
                    End If
                Next

                Dim lowJoinCurves(NumericConstants.GetInt(4) - 1) As Curve
                lowJoinCurves(NumericConstants.GetInt(0)) = lowestEdge
                lowJoinCurves(NumericConstants.GetInt(2)) = secondLowestEdge
                lowestEdge = CurveArrayFactory.Join(lowJoinCurves, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))
                lowestEdge = CurveOffsetter.Rebuild(lowestEdge, NumericConstants.GetInt(3), NumericConstants.GetInt(1), NumericConstants.GetInt(2) <> 0)
            End If

            ' The top curve passes through the top edge's start point, the guide curve's end point
            ' and the top edge's end point, so it bows toward the guide curve between the edge
            ' ends.
            Dim topPoints(NumericConstants.GetInt(1) - 1) As Point3d
            topPoints(NumericConstants.GetInt(0)) = PointReader.GetStartPoint(highestEdge)
            topPoints(NumericConstants.GetInt(2)) = AnchorPointReader.GetEndPoint(GuideCurveReader.GetGuideCurve(Me))
            topPoints(NumericConstants.GetInt(4)) = AnchorPointReader.GetEndPoint(highestEdge)
            Dim topCurve As Curve = PointListAccessor.CreateCurve(topPoints, NumericConstants.GetInt(1))
            ' The bottom boundary is replaced by a straight line between the ends of the lowest
            ' edge.
            Dim bottomLine As NurbsCurve = CurveConverter2.FromLine(New Line(PointReader.GetStartPoint(lowestEdge), AnchorPointReader.GetEndPoint(lowestEdge)))

            Dim sideCurves As Curve() = Nothing
            ' Intersecting the splitter with the lower part gives the two side curves of the
            ' patch. They are ordered by maximum Y like the slice curves.
            BrepIntersector.Intersect(SplitterBodyReader.GetSplitter(Me), LowerPartReader.GetLowerPart(Me), NumericConstants.GetDouble(16), sideCurves, Nothing)

            Dim leftCurve As Curve
            Dim rightCurve As Curve
            If PointYReader2.GetY(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(sideCurves(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > PointYReader2.GetY(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(sideCurves(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                leftCurve = sideCurves(NumericConstants.GetInt(0))
                rightCurve = sideCurves(NumericConstants.GetInt(2))
            Else
                leftCurve = sideCurves(NumericConstants.GetInt(2))
                rightCurve = sideCurves(NumericConstants.GetInt(0))
            End If

            ' Both sides are turned to run upward. This makes the bottom-line hit come before the
            ' top-curve hit along each curve, which keeps each trim interval ordered from start to
            ' end.
            If CoordinateZ.GetZ(PointReader.GetStartPoint(leftCurve)) > CoordinateZ.GetZ(AnchorPointReader.GetEndPoint(leftCurve)) Then
                CurveDisposer.Reverse(leftCurve)
            End If
            If CoordinateZ.GetZ(PointReader.GetStartPoint(rightCurve)) > CoordinateZ.GetZ(AnchorPointReader.GetEndPoint(rightCurve)) Then
                CurveDisposer.Reverse(rightCurve)
            End If

            Dim leftStart As Double
            Dim leftEnd As Double
            ' The first intersection with the bottom line and with the top curve gives the two
            ' trim points. Their parameters on the side curve bound the trimmed piece.
            Dim leftStartPoint As Point3d = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(leftCurve, bottomLine, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21)), NumericConstants.GetInt(0)))
            CurveParameterFinder.ClosestPoint(leftCurve, leftStartPoint, leftStart)
            Dim leftEndPoint As Point3d = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(leftCurve, topCurve, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21)), NumericConstants.GetInt(0)))
            CurveParameterFinder.ClosestPoint(leftCurve, leftEndPoint, leftEnd)
            leftCurve = Holder543.Trim(leftCurve, New Interval(leftStart, leftEnd))

            Dim rightStart As Double
            Dim rightEnd As Double
            Dim rightStartPoint As Point3d = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(rightCurve, bottomLine, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21)), NumericConstants.GetInt(0)))
            CurveParameterFinder.ClosestPoint(rightCurve, rightStartPoint, rightStart)
            Dim rightEndPoint As Point3d = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(rightCurve, topCurve, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21)), NumericConstants.GetInt(0)))
            CurveParameterFinder.ClosestPoint(rightCurve, rightEndPoint, rightEnd)
            rightCurve = Holder543.Trim(rightCurve, New Interval(rightStart, rightEnd))

            ' The four trimmed boundaries form a network patch that closes the side opening. It is
            ' fitted with the document tolerance.
            Dim patchCurves(NumericConstants.GetInt(5) - 1) As Curve
            patchCurves(NumericConstants.GetInt(0)) = topCurve
            patchCurves(NumericConstants.GetInt(2)) = bottomLine
            patchCurves(NumericConstants.GetInt(4)) = rightCurve
            patchCurves(NumericConstants.GetInt(1)) = leftCurve
            networkError = NumericConstants.GetInt(0)
            Dim sidePatch As Brep = BrepSelector2.FromSurface(BrepMatchFinder.CreateNetworkSurface(patchCurves, NumericConstants.GetInt(2), NumericConstants.GetDouble(96), NumericConstants.GetDouble(96), ToleranceProvider.GetTolerance(doc), networkError))

            ' A line between the corners of mainUpper's bounding box gives a point at its length
            ' divided by GetDouble(1). A vertical line through that point, extended GetDouble(110)
            ' up and down, is sure to cross mainUpper.
            Dim upperLine As NurbsCurve = CurveConverter2.FromLine(New Line(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(mainUpper, NumericConstants.GetInt(2) <> 0)), BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(mainUpper, NumericConstants.GetInt(2) <> 0))))
            Dim midPoint As Point3d = CurveParameterPoint.PointAtLength(upperLine, CurveLengthCalculator.GetLength(upperLine) / NumericConstants.GetDouble(1))
            Dim verticalLine As NurbsCurve = CurveConverter2.FromLine(New Line(New Point3d(PointXReader2.GetX(midPoint), PointYReader2.GetY(midPoint), CoordinateZ.GetZ(midPoint) - NumericConstants.GetDouble(110)), New Point3d(PointXReader2.GetX(midPoint), PointYReader2.GetY(midPoint), CoordinateZ.GetZ(midPoint) + NumericConstants.GetDouble(110))))

            Dim hitPoints As Point3d() = Nothing
            CurveSplitter4.Intersect(verticalLine, mainUpper, NumericConstants.GetDouble(16), Nothing, hitPoints)
            ' The first hit point on mainUpper anchors a line of half-length GetDouble(14) along
            ' X. This line guides the replacement patch.
            Dim hitPoint As New Point3d(hitPoints(NumericConstants.GetInt(0)))
            Dim crossLine As NurbsCurve = CurveConverter2.FromLine(New Line(New Point3d(PointXReader2.GetX(hitPoint) - NumericConstants.GetDouble(14), PointYReader2.GetY(hitPoint), CoordinateZ.GetZ(hitPoint)), New Point3d(PointXReader2.GetX(hitPoint) + NumericConstants.GetDouble(14), PointYReader2.GetY(hitPoint), CoordinateZ.GetZ(hitPoint))))

            Dim patchGeometry(NumericConstants.GetInt(1) - 1) As GeometryBase
            patchGeometry(NumericConstants.GetInt(0)) = crossLine
            patchGeometry(NumericConstants.GetInt(2)) = topCurve
            patchGeometry(NumericConstants.GetInt(4)) = highestEdge
            ' mainUpper is replaced by a patch through the cross line, the top curve and the top
            ' edge. The split piece only served to locate the hit point.
            mainUpper = PatchFactory.CreatePatch(patchGeometry, Nothing, NumericConstants.GetDouble(16))

            Dim plateParts(NumericConstants.GetInt(5) - 1) As Brep
            plateParts(NumericConstants.GetInt(0)) = mainUpper
            plateParts(NumericConstants.GetInt(2)) = sidePatch
            plateParts(NumericConstants.GetInt(4)) = LowerPartReader.GetLowerPart(Me)
            plateParts(NumericConstants.GetInt(1)) = outerUpper
            ' The patch, the side patch, the lower part and outerUpper are joined, and only the
            ' first result becomes the bottom plate. Coplanar faces are then merged on the stored
            ' plate itself.
            BottomPlateWriter.SetBottomPlate(Me, BrepJoiner.Join(plateParts, NumericConstants.GetDouble(21))(NumericConstants.GetInt(0)))
            BrepMerger.MergeCoplanarFaces(BottomPlateReader.GetBottomPlate(Me), NumericConstants.GetDouble(21))

        ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(21) Then
            ' The main body is split by bottomBrep and the piece with the larger minimum X is
            ' kept, as in the first branch.
            Dim pieces As Brep() = BrepSplitter.Split(MainBodyReader.GetMainBody(Me), bottomBrep, NumericConstants.GetDouble(16))
            Dim upperMain As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                upperMain = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            Else
                upperMain = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            End If

            ' The cut line lies at Z = GetDouble(13) and runs from the last job's heel point to
            ' its toe point. It is extended at one end by GetDouble(0).
            Dim cutLine As NurbsCurve = CurveConverter2.FromLine(New Line(New Point3d(PointXReader2.GetX(HeelPointReader.GetHeelPoint(lastJob)), PointYReader2.GetY(HeelPointReader.GetHeelPoint(lastJob)), NumericConstants.GetDouble(13)), New Point3d(PointXReader2.GetX(ToePointReader.GetToePoint(lastJob)), PointYReader2.GetY(ToePointReader.GetToePoint(lastJob)), NumericConstants.GetDouble(13))))
            cutLine = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(cutLine, CType(NumericConstants.GetInt(1), CurveEnd), NumericConstants.GetDouble(0), CType(NumericConstants.GetInt(0), CurveExtensionStyle)))
            ' The cutter is extruded upward by GetDouble(754), raised by GetDouble(755), and then
            ' moved back by the Bottom's width in X.
            Dim cutter As Brep = BrepSelector2.FromSurface(SurfaceExtruder.Extrude(cutLine, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(754))))
            SurfaceSetter.Translate(cutter, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(755)))
            SurfaceSetter.Translate(cutter, New Vector3d(-WidthReader.GetWidth(Me), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13)))

            ' The inner body gets the same bottomBrep split and larger-minimum-X choice as the
            ' main body.
            pieces = BrepSplitter.Split(InnerBodyReader.GetInnerBody(Me), bottomBrep, NumericConstants.GetDouble(16))
            Dim upperInner As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                upperInner = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            Else
                upperInner = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            End If

            ' The cutter splits both upper bodies, and the piece with the smaller minimum X
            ' becomes the front part of each.
            pieces = BrepSplitter.Split(upperMain, cutter, NumericConstants.GetDouble(16))
            Dim mainFront As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                mainFront = pieces(NumericConstants.GetInt(0))
            Else
                mainFront = pieces(NumericConstants.GetInt(2))
            End If

            pieces = BrepSplitter.Split(upperInner, cutter, NumericConstants.GetDouble(16))
            Dim innerFront As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                innerFront = pieces(NumericConstants.GetInt(0))
            Else
                innerFront = pieces(NumericConstants.GetInt(2))
            End If

            pieces = BrepSplitter.Split(bottomBrep, cutter, NumericConstants.GetDouble(16))
            ' Here smallestX is a Double, so, unlike the first branch, comparisons use exact X
            ' values with no rounding.
            Dim smallestX As Double = NumericConstants.GetDouble(17)
            Dim frontBottom As Brep = Nothing
            For pieceIndex As Integer = NumericConstants.GetInt(0) To pieces.Length - 1 Step NumericConstants.GetInt(2)
                Dim piece As Brep = pieces(pieceIndex)
                If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0))) < smallestX Then
                    smallestX = PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0)))
                    frontBottom = ShellHolder013.Duplicate(piece)
                End If
            Next

            ' frontBottom is split by the upper main body and the lower-starting piece is kept.
            ' That piece is then split by the upper inner body, and the piece reaching higher in Z
            ' becomes the lower part.
            pieces = BrepSplitter.Split(frontBottom, upperMain, NumericConstants.GetDouble(16))
            Dim trimmedBottom As Brep
            If CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                trimmedBottom = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            Else
                trimmedBottom = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            End If

            pieces = BrepSplitter.Split(trimmedBottom, upperInner, NumericConstants.GetDouble(16))
            If CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > CoordinateZ.GetZ(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0))))
            Else
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2))))
            End If

            Dim frontParts(NumericConstants.GetInt(1) - 1) As Brep
            frontParts(NumericConstants.GetInt(0)) = innerFront
            frontParts(NumericConstants.GetInt(2)) = mainFront
            frontParts(NumericConstants.GetInt(4)) = LowerPartReader.GetLowerPart(Me)
            ' The front parts and the lower part are joined, planar holes are capped, and the
            ' result is trimmed by the outer body. When the trim gives Nothing, the capped solid
            ' is stored instead, so the plate is still set.
            Dim joined As Brep = BrepJoiner.Join(frontParts, NumericConstants.GetDouble(21))(NumericConstants.GetInt(0))
            Dim capped As Brep = BrepCapper.CapPlanarHoles(joined, NumericConstants.GetDouble(16))
            Dim trimmed As Brep = BrepTrimmer.Trim(capped, OuterBodyReader.GetOuterBody(Me), NullVectorSource.GetAxis())
            If trimmed IsNot Nothing Then
                BottomPlateWriter.SetBottomPlate(Me, BrepCopier.Copy(trimmed))
            Else
                BottomPlateWriter.SetBottomPlate(Me, BrepCopier.Copy(capped))
            End If

        ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) And If(ObjectFlagChecker.IsFlagged(Me), 1, 0) = NumericConstants.GetInt(0) Then
            ' Splitting bottomBrep by the main body, the piece that starts lower in Z becomes the
            ' lower part.
            Dim pieces As Brep() = BrepSplitter.Split(bottomBrep, MainBodyReader.GetMainBody(Me), NumericConstants.GetDouble(16))
            If CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2))))
            Else
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0))))
            End If

            ' The inner body's first face is extended on four iso sides in turn, each by the
            ' scaled distance. After each step it is wrapped as a brep again so the next extension
            ' can read its first face.
            Dim extendedInner As Brep = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(InnerBodyReader.GetInnerBody(Me)), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(6), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))
            extendedInner = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(extendedInner), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(1), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))
            extendedInner = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(extendedInner), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(5), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))
            extendedInner = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(extendedInner), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(7), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))

            ' If the extended inner body does not cut the lower part into at least GetInt(2)
            ' pieces, the method leaves early with the failure result and the bottom plate
            ' unchanged.
            pieces = BrepSplitter.Split(LowerPartReader.GetLowerPart(Me), extendedInner, NumericConstants.GetDouble(16))
            If pieces.Length < NumericConstants.GetInt(2) Then
                Return NumericConstants.GetInt(0) <> 0
            End If
            ' Here the piece that starts higher in Z is kept, the opposite of the choice made at
            ' the first split.
            If CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0))))
            Else
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2))))
            End If

            pieces = BrepSplitter.Split(extendedInner, bottomBrep, NumericConstants.GetDouble(16))
            ' innerBottom and mainBottom are chosen by the smallest maximum X, not the minimum X
            ' used elsewhere. Each stays Nothing if no piece beats the start value GetDouble(17).
            Dim smallestX As Double = NumericConstants.GetDouble(17)
            Dim innerBottom As Brep = Nothing
            For pieceIndex As Integer = NumericConstants.GetInt(0) To pieces.Length - 1 Step NumericConstants.GetInt(2)
                Dim piece As Brep = pieces(pieceIndex)
                If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0))) < smallestX Then
                    smallestX = PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0)))
                    innerBottom = ShellHolder013.Duplicate(piece)
                End If
            Next

            pieces = BrepSplitter.Split(MainBodyReader.GetMainBody(Me), bottomBrep, NumericConstants.GetDouble(16))
            smallestX = NumericConstants.GetDouble(17)
            Dim mainBottom As Brep = Nothing
            For pieceIndex As Integer = NumericConstants.GetInt(0) To pieces.Length - 1 Step NumericConstants.GetInt(2)
                Dim piece As Brep = pieces(pieceIndex)
                If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0))) < smallestX Then
                    smallestX = PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0)))
                    mainBottom = ShellHolder013.Duplicate(piece)
                End If
            Next

            ' The settings flag selects between storing a bottom plate and merging the pieces into
            ' the last job's body.
            If If(SettingFlagReader.IsEnabled(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), 1, 0) = NumericConstants.GetInt(0) Then
                Dim bottomParts(NumericConstants.GetInt(1) - 1) As Brep
                bottomParts(NumericConstants.GetInt(0)) = LowerPartReader.GetLowerPart(Me)
                bottomParts(NumericConstants.GetInt(2)) = innerBottom
                bottomParts(NumericConstants.GetInt(4)) = mainBottom
                ' This join uses tolerance GetDouble(16) rather than the GetDouble(21) used in the
                ' other branches. The trim falls back to the untrimmed join when it gives Nothing.
                Dim joined As Brep = BrepJoiner.Join(bottomParts, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))
                Dim trimmed As Brep = BrepTrimmer.Trim(joined, OuterBodyReader.GetOuterBody(Me), NullVectorSource.GetAxis())
                If trimmed IsNot Nothing Then
                    BottomPlateWriter.SetBottomPlate(Me, BrepCopier.Copy(trimmed))
                Else
                    BottomPlateWriter.SetBottomPlate(Me, BrepCopier.Copy(joined))
                End If
            Else
                ' This route writes the joined body to lastJob and does not write a bottom plate.
                ' The final validity check therefore tests whatever plate the Bottom already held.
                Dim lastParts(NumericConstants.GetInt(5) - 1) As Brep
                lastParts(NumericConstants.GetInt(0)) = LastBodyReader.GetBody(lastJob)
                lastParts(NumericConstants.GetInt(2)) = LastShellReader.GetShell(lastJob)
                lastParts(NumericConstants.GetInt(4)) = LowerPartReader.GetLowerPart(Me)
                lastParts(NumericConstants.GetInt(1)) = innerBottom
                Dim joinedLast As Brep = BrepJoiner.Join(lastParts, NumericConstants.GetDouble(24))(NumericConstants.GetInt(0))
                If joinedLast IsNot Nothing Then
                    LastBodyWriter.SetBody(lastJob, BrepCopier.Copy(joinedLast))
                End If
            End If

        ElseIf BottomKinds.GetKind(Me) = NumericConstants.GetDouble(1) And ObjectFlagChecker.IsFlagged(Me) Then
            Dim pieces As Brep() = BrepSplitter.Split(bottomBrep, MainBodyReader.GetMainBody(Me), NumericConstants.GetDouble(16))
            If CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2))))
            Else
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0))))
            End If

            Dim extendedInner As Brep = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(InnerBodyReader.GetInnerBody(Me)), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(6), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))
            extendedInner = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(extendedInner), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(1), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))
            extendedInner = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(extendedInner), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(5), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))
            extendedInner = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(extendedInner), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(7), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))

            pieces = BrepSplitter.Split(LowerPartReader.GetLowerPart(Me), extendedInner, NumericConstants.GetDouble(16))
            If pieces.Length < NumericConstants.GetInt(2) Then
                Return NumericConstants.GetInt(0) <> 0
            End If
            If CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0))))
            Else
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2))))
            End If

            pieces = BrepSplitter.Split(extendedInner, bottomBrep, NumericConstants.GetDouble(16))
            Dim innerBottom As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                innerBottom = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            Else
                innerBottom = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            End If

            pieces = BrepSplitter.Split(MainBodyReader.GetMainBody(Me), bottomBrep, NumericConstants.GetDouble(16))
            Dim mainBottom As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                mainBottom = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            Else
                mainBottom = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            End If

            Dim bottomParts(NumericConstants.GetInt(1) - 1) As Brep
            bottomParts(NumericConstants.GetInt(0)) = LowerPartReader.GetLowerPart(Me)
            bottomParts(NumericConstants.GetInt(2)) = innerBottom
            bottomParts(NumericConstants.GetInt(4)) = mainBottom
            Dim joined As Brep = BrepJoiner.Join(bottomParts, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))
            Dim trimmed As Brep = BrepTrimmer.Trim(joined, OuterBodyReader.GetOuterBody(Me), NullVectorSource.GetAxis())
            If trimmed IsNot Nothing Then
                BottomPlateWriter.SetBottomPlate(Me, BrepCopier.Copy(trimmed))
            Else
                BottomPlateWriter.SetBottomPlate(Me, BrepCopier.Copy(joined))
            End If
        End If

        ' Runs after the branch chain, only for kind GetDouble(58). It rebuilds the lower part
        ' from bottomBrep, which replaces the lower part the first branch stored.
        If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) Then
            Dim pieces As Brep() = BrepSplitter.Split(bottomBrep, MainBodyReader.GetMainBody(Me), NumericConstants.GetDouble(16))
            If CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2))))
            Else
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0))))
            End If

            Dim extendedInner As Brep = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(InnerBodyReader.GetInnerBody(Me)), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(6), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))
            extendedInner = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(extendedInner), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(1), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))
            extendedInner = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(extendedInner), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(5), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))
            extendedInner = BrepSelector2.FromSurface(IsoCurveFactory.Extend(FaceExtractor.GetFace(BrepAccess.GetFaces(extendedInner), NumericConstants.GetInt(0)), CType(NumericConstants.GetInt(7), IsoStatus), SingletonHolder468.GetScale(lastJob) * NumericConstants.GetDouble(28), NumericConstants.GetInt(0) <> 0))

            pieces = BrepSplitter.Split(LowerPartReader.GetLowerPart(Me), extendedInner, NumericConstants.GetDouble(16))
            If pieces.Length < NumericConstants.GetInt(2) Then
                Return NumericConstants.GetInt(0) <> 0
            End If
            If CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > CoordinateZ.GetZ(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0))))
            Else
                LowerPartWriter.SetLowerPart(Me, ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2))))
            End If

            pieces = BrepSplitter.Split(extendedInner, bottomBrep, NumericConstants.GetDouble(16))
            Dim innerBottom As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                innerBottom = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            Else
                innerBottom = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            End If

            pieces = BrepSplitter.Split(MainBodyReader.GetMainBody(Me), bottomBrep, NumericConstants.GetDouble(16))
            Dim mainBottom As Brep
            If PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(pieces(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                mainBottom = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(2)))
            Else
                mainBottom = ShellHolder013.Duplicate(pieces(NumericConstants.GetInt(0)))
            End If

            ' The lower part is split by the plane that the axis was intersected with at the
            ' start, and the halves are ordered by maximum Y.
            Dim sectionBrep As Brep = PlaneSurfaceFactory.ToBrep(New PlaneSurface(CurveOptionFactory.GetPlane(), New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12)), New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12))))
            Dim halves As Brep() = BrepSplitter.Split(LowerPartReader.GetLowerPart(Me), sectionBrep, NumericConstants.GetDouble(16))

            Dim firstHalf As Brep
            Dim secondHalf As Brep
            If PointYReader2.GetY(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(halves(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > PointYReader2.GetY(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(halves(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
                firstHalf = halves(NumericConstants.GetInt(0))
                secondHalf = halves(NumericConstants.GetInt(2))
            Else
                firstHalf = halves(NumericConstants.GetInt(2))
                secondHalf = halves(NumericConstants.GetInt(0))
            End If

            ' The cut line runs from the first half's (minimum X, maximum Y) corner to the second
            ' half's (minimum X, minimum Y) corner, so it crosses the lower part between the
            ' halves.
            Dim startX As Double = PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(firstHalf, NumericConstants.GetInt(2) <> 0)))
            Dim startY As Double = PointYReader2.GetY(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(firstHalf, NumericConstants.GetInt(2) <> 0)))
            Dim endX As Double = PointXReader2.GetX(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(secondHalf, NumericConstants.GetInt(2) <> 0)))
            Dim endY As Double = PointYReader2.GetY(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(secondHalf, NumericConstants.GetInt(2) <> 0)))

            Dim cutLine As NurbsCurve = CurveConverter2.FromLine(New Line(New Point3d(startX, startY, NumericConstants.GetDouble(13)), New Point3d(endX, endY, NumericConstants.GetDouble(13))))
            cutLine = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(cutLine, CType(NumericConstants.GetInt(1), CurveEnd), NumericConstants.GetDouble(29), CType(NumericConstants.GetInt(0), CurveExtensionStyle)))
            Dim cutter As Brep = BrepSelector2.FromSurface(SurfaceExtruder.Extrude(cutLine, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(34))))
            SurfaceSetter.Translate(cutter, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(11)))

            ' The first step is GetDouble(1) times the job scale divided by GetDouble(756), so the
            ' search distance grows with the scale.
            Dim shift As Double = NumericConstants.GetDouble(1) * SingletonHolder468.GetScale(lastJob) / NumericConstants.GetDouble(756)
            Do
                ' Each move adds to the cutter's previous position, and the step also grows. With
                ' a start step s and an increment d from GetDouble(21), three passes move the
                ' cutter s + (s+d) + (s+2d) = 3s + 3d.
                SurfaceSetter.Translate(cutter, New Vector3d(shift, NumericConstants.GetDouble(13), NumericConstants.GetDouble(13)))

                ' Within a pass, the piece with the largest rounded maximum X is written to the
                ' lower part at once. Later passes therefore split the already trimmed part rather
                ' than the original.
                halves = BrepSplitter.Split(LowerPartReader.GetLowerPart(Me), cutter, NumericConstants.GetDouble(16))
                Dim largestX As Integer = NumericConstants.GetInt(630)
                For pieceIndex As Integer = NumericConstants.GetInt(0) To halves.Length - 1 Step NumericConstants.GetInt(2)
                    Dim piece As Brep = halves(pieceIndex)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0))) > largestX Then
                        LowerPartWriter.SetLowerPart(Me, piece)
                        largestX = CInt(SingletonHolder465.Round(PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0)))))
                    End If
                Next

                ' innerBottom and mainBottom are also replaced in each pass, so every cut builds
                ' on the previous one.
                halves = BrepSplitter.Split(innerBottom, cutter, NumericConstants.GetDouble(16))
                largestX = NumericConstants.GetInt(630)
                For pieceIndex As Integer = NumericConstants.GetInt(0) To halves.Length - 1 Step NumericConstants.GetInt(2)
                    Dim piece As Brep = halves(pieceIndex)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0))) > largestX Then
                        innerBottom = piece
                        largestX = CInt(SingletonHolder465.Round(PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0)))))
                    End If
                Next

                halves = BrepSplitter.Split(mainBottom, cutter, NumericConstants.GetDouble(16))
                largestX = NumericConstants.GetInt(630)
                For pieceIndex As Integer = NumericConstants.GetInt(0) To halves.Length - 1 Step NumericConstants.GetInt(2)
                    Dim piece As Brep = halves(pieceIndex)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0))) > largestX Then
                        mainBottom = piece
                        largestX = CInt(SingletonHolder465.Round(PointXReader2.GetX(BoundingBoxCurveReader.GetMax(BoundingBoxFactory.GetBoundingBox(piece, NumericConstants.GetInt(2) <> 0)))))
                    End If
                Next

                Dim topParts(NumericConstants.GetInt(1) - 1) As Brep
                topParts(NumericConstants.GetInt(0)) = LowerPartReader.GetLowerPart(Me)
                topParts(NumericConstants.GetInt(2)) = innerBottom
                topParts(NumericConstants.GetInt(4)) = mainBottom
                ' The three parts are joined and capped, and the result is stored as the extra
                ' body. It is read back at once so the cap works on the stored join.
                ExtraBodyWriter.SetExtraBody(Me, BrepJoiner.Join(topParts, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0)))
                ExtraBodyWriter.SetExtraBody(Me, BrepCapper.CapPlanarHoles(ExtraBodyReader.GetExtraBody(Me), NumericConstants.GetDouble(16)))

                ' While the extra body is Nothing and the step is below GetDouble(38), the step
                ' grows and the loop repeats. Otherwise the loop ends when the body is valid or
                ' the step has reached the limit.
                If ExtraBodyReader.GetExtraBody(Me) Is Nothing And shift < NumericConstants.GetDouble(38) Then
                    shift += NumericConstants.GetDouble(21)
                Else
                    If Not (If(BrepValidityChecker.IsValid(ExtraBodyReader.GetExtraBody(Me)), 1, 0) = NumericConstants.GetInt(0) And shift < NumericConstants.GetDouble(38)) Then
                        Exit Do
                    End If
                    shift += NumericConstants.GetDouble(21)
                End If
            Loop
        End If

        ' An invalid bottom plate gives the failure result. For kind GetDouble(58) an invalid
        ' extra body does too, so success needs both bodies to be valid.
        If If(BrepValidityChecker.IsValid(BottomPlateReader.GetBottomPlate(Me)), 1, 0) = NumericConstants.GetInt(0) Then
            Return NumericConstants.GetInt(0) <> 0
        Else
            If BottomKinds.GetKind(Me) = NumericConstants.GetDouble(58) Then
                If If(BrepValidityChecker.IsValid(ExtraBodyReader.GetExtraBody(Me)), 1, 0) = NumericConstants.GetInt(0) Then
                    Return NumericConstants.GetInt(0) <> 0
                End If
            End If
            Return NumericConstants.GetInt(2) <> 0
        End If
    End Function

End Class
