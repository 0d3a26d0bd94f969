' Builds a ring's surfaces for a Rhino document from curves stored on this Insert, then, when SubD
' is enabled, a SubD version shaped to bottom and side tubes. Curves are gathered into arrays
' whose layout depends on the current jewel type and SingleLevelFlag. The center curve is cut at
' two planes into pieces, a ring surface is made from the curve set, turned to a set orientation
' and rebuilt, and may be swapped for a patch that is trimmed by a cutter. Every stage hands its
' result on through paired Source/Setter accessors on Me, so each stage must run after the one
' that stores what it reads.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Insert

    ''' <summary>
    ''' Runs all stages in one fixed order: curve arrays, center-curve pieces, ring surface and
    ''' orientation, optional patch, guide curves and sweep, then the SubD remesh and the bottom and
    ''' side vertex moves. Only the center-curve splitting has an exception handler. An exception
    ''' from any other step leaves already-stored fields with their new values and reaches the
    ''' caller.
    ''' </summary>
    Public Function DesignSurfaces(ByVal doc As RhinoDoc) As Boolean

        ' Writes a status text from StringTable to the console before any geometry is read or
        ' built.
        ConsoleOutput.WriteLine(StringTable.GetString(89340))

        Dim st As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())

        ' AllCurves is filled by exactly one of four branches. Each of the two tests turns a
        ' Boolean into 1 or 0 and compares it with DataTables.GetInt(0): first the current
        ' document's jewel type against DataTables.GetDouble(48), then SingleLevelFlag.
        Dim AllCurves As Curve()

        '_______________________________________________________________________________________________________ RING CURVES

        If If(SingletonHolder519.GetJewelType(SingletonHolder456.GetCurrent(SingletonHolder455.GetInstance())) = DataTables.GetDouble(48), 1, 0) = DataTables.GetInt(0) Then
            ' Second test of the four-way choice. It uses the same 1/0 encoding, applied to
            ' SingleLevelFlag.
            If If(SingleLevelFlag.GetValue(Me), 1, 0) = DataTables.GetInt(0) Then
                Dim AllCurvesx As Curve() = Nothing
                ' ReDim with an upper bound of GetInt(11) - 1 makes an array of GetInt(11)
                ' elements. Any element not assigned below stays Nothing, and the slot positions
                ' come from the table, not from the order of the statements.
                ReDim AllCurvesx(DataTables.GetInt(11) - 1)
                AllCurvesx(DataTables.GetInt(0)) = RingCurveSource1.GetValue(Me)
                AllCurvesx(DataTables.GetInt(2)) = RingCurveSource2.GetValue(Me)
                AllCurvesx(DataTables.GetInt(4)) = RingCurveSource3.GetValue(Me)
                ' DocumentSource fills a slot between the ring curves, at index GetInt(1).
                AllCurvesx(DataTables.GetInt(1)) = DocumentSource.GetValue(Me)
                AllCurvesx(DataTables.GetInt(5)) = RingCurveSource5.GetValue(Me)
                AllCurvesx(DataTables.GetInt(6)) = RingCurveSource6.GetValue(Me)
                AllCurvesx(DataTables.GetInt(7)) = RingCurveSource7.GetValue(Me)
                AllCurvesx(DataTables.GetInt(14)) = RingCurveSource8.GetValue(Me)
                AllCurvesx(DataTables.GetInt(9)) = RingCenterCurveSource.GetValue(Me)
                AllCurvesx(DataTables.GetInt(23)) = SweepSource.GetValue(Me)
                ' This variant holds all eight ring curves plus the center curve and the sweep
                ' curve.
                AllCurves = AllCurvesx
            Else
                ' This variant has no RingCurveSource7. RingCurveSource8 takes the slot that holds
                ' curve 7 in the first variant, and every later curve moves up one slot.
                Dim AllCurvesxa As Curve() = Nothing
                ReDim AllCurvesxa(DataTables.GetInt(23) - 1)
                AllCurvesxa(DataTables.GetInt(0)) = RingCurveSource1.GetValue(Me)
                AllCurvesxa(DataTables.GetInt(2)) = RingCurveSource2.GetValue(Me)
                AllCurvesxa(DataTables.GetInt(4)) = RingCurveSource3.GetValue(Me)
                AllCurvesxa(DataTables.GetInt(1)) = DocumentSource.GetValue(Me)
                AllCurvesxa(DataTables.GetInt(5)) = RingCurveSource5.GetValue(Me)
                AllCurvesxa(DataTables.GetInt(6)) = RingCurveSource6.GetValue(Me)
                AllCurvesxa(DataTables.GetInt(7)) = RingCurveSource8.GetValue(Me)
                AllCurvesxa(DataTables.GetInt(14)) = RingCenterCurveSource.GetValue(Me)
                AllCurvesxa(DataTables.GetInt(9)) = SweepSource.GetValue(Me)
                AllCurves = AllCurvesxa
            End If
        Else
            ' This variant has no RingCurveSource6. RingCurveSource7 takes slot GetInt(6), and the
            ' rest follow as in the variant just above.
            If If(SingleLevelFlag.GetValue(Me), 1, 0) = DataTables.GetInt(0) Then
                Dim AllCurvesxaa As Curve() = Nothing
                ReDim AllCurvesxaa(DataTables.GetInt(23) - 1)
                AllCurvesxaa(DataTables.GetInt(0)) = RingCurveSource1.GetValue(Me)
                AllCurvesxaa(DataTables.GetInt(2)) = RingCurveSource2.GetValue(Me)
                AllCurvesxaa(DataTables.GetInt(4)) = RingCurveSource3.GetValue(Me)
                AllCurvesxaa(DataTables.GetInt(1)) = DocumentSource.GetValue(Me)
                AllCurvesxaa(DataTables.GetInt(5)) = RingCurveSource5.GetValue(Me)
                AllCurvesxaa(DataTables.GetInt(6)) = RingCurveSource7.GetValue(Me)
                AllCurvesxaa(DataTables.GetInt(7)) = RingCurveSource8.GetValue(Me)
                AllCurvesxaa(DataTables.GetInt(14)) = RingCenterCurveSource.GetValue(Me)
                AllCurvesxaa(DataTables.GetInt(9)) = SweepSource.GetValue(Me)
                AllCurves = AllCurvesxaa
            Else
                ' This variant drops both RingCurveSource6 and RingCurveSource7. Its array is
                ' sized from GetInt(9), and SweepSource ends in slot GetInt(14).
                Dim AllCurvesxab As Curve() = Nothing
                ReDim AllCurvesxab(DataTables.GetInt(9) - 1)
                AllCurvesxab(DataTables.GetInt(0)) = RingCurveSource1.GetValue(Me)
                AllCurvesxab(DataTables.GetInt(2)) = RingCurveSource2.GetValue(Me)
                AllCurvesxab(DataTables.GetInt(4)) = RingCurveSource3.GetValue(Me)
                AllCurvesxab(DataTables.GetInt(1)) = DocumentSource.GetValue(Me)
                AllCurvesxab(DataTables.GetInt(5)) = RingCurveSource5.GetValue(Me)
                AllCurvesxab(DataTables.GetInt(6)) = RingCurveSource8.GetValue(Me)
                AllCurvesxab(DataTables.GetInt(7)) = RingCenterCurveSource.GetValue(Me)
                AllCurvesxab(DataTables.GetInt(14)) = SweepSource.GetValue(Me)
                AllCurves = AllCurvesxab
            End If
        End If

        ' These locals are shared by the stages below and reused. t1 and t2, for example, are
        ' reassigned later for other curves, so their values here do not survive.
        Dim point1 As Rhino.Geometry.Point3d
        Dim plane1 As Rhino.Geometry.Plane
        Dim point2 As Rhino.Geometry.Point3d
        Dim plane2 As Rhino.Geometry.Plane
        Dim point3 As Rhino.Geometry.Point3d
        Dim point4 As Rhino.Geometry.Point3d
        Dim point5 As Rhino.Geometry.Point3d
        Dim point6 As Rhino.Geometry.Point3d
        Dim intersections As Rhino.Geometry.Intersect.CurveIntersections
        Dim t1 As Double
        Dim t2 As Double
        Dim t3 As Double
        Dim t4 As Double
        Dim t5 As Double
        Dim t6 As Double
        Dim curves As Rhino.Geometry.Curve()
        Dim framePlane As Rhino.Geometry.Plane
        Dim domainU As Rhino.Geometry.Interval
        Dim domainV As Rhino.Geometry.Interval
        Dim current As Last
        Dim centerPoint As Rhino.Geometry.Point3d
        Dim geo As Rhino.Geometry.Curve
        Dim projectedBottom As Rhino.Geometry.Curve
        Dim joinedGuides As Rhino.Geometry.Curve
        Dim centerGuide As Rhino.Geometry.Curve
        Dim joinedSides As Rhino.Geometry.Curve
        Dim sideRail As Rhino.Geometry.Curve

        '_______________________________________________________________________________________________________ EXTEND CURVES

        point1 = New Rhino.Geometry.Point3d((PointXReader2.GetX(PointReader.GetStart(SweepSource.GetValue(Me))) + PointXReader2.GetX(CurveParameterPoint.PointAtLength(RingCurveSource1.GetValue(Me), CurveLengthCalculator.GetLength(RingCurveSource1.GetValue(Me)) / DataTables.GetDouble(1)))) / DataTables.GetDouble(1), DataTables.GetDouble(13), DataTables.GetDouble(13))
        ' point1's X is the sweep start's X added to the X of the point on RingCurveSource1 at its
        ' length divided by DataTables.GetDouble(1), with the sum divided by that same constant.
        ' Its Y and Z are DataTables.GetDouble(13). plane1 passes through point1 with the normal
        ' from DefaultPlaneFactory.
        plane1 = New Rhino.Geometry.Plane(point1, DefaultPlaneFactory.GetNormal())
        ' Mirrors point1 for the other side, using the sweep's end and RingCurveSource8.
        point2 = New Rhino.Geometry.Point3d((PointXReader2.GetX(AnchorPointReader.GetEnd(SweepSource.GetValue(Me))) + PointXReader2.GetX(CurveParameterPoint.PointAtLength(RingCurveSource8.GetValue(Me), CurveLengthCalculator.GetLength(RingCurveSource8.GetValue(Me)) / DataTables.GetDouble(1)))) / DataTables.GetDouble(1), DataTables.GetDouble(13), DataTables.GetDouble(13))
        plane2 = New Rhino.Geometry.Plane(point2, DefaultPlaneFactory.GetNormal())

        ' Intersects the center curve with plane1 and reads two hits, at indexes GetInt(0) and
        ' GetInt(2). The swap below makes point3 always hold the hit with the larger or equal Y,
        ' and point4 the other one. For example, hits at Y = -5 and Y = 5 give point3 at Y = 5.
        intersections = CurvePlaneIntersector.Intersect(RingCenterCurveSource.GetValue(Me), plane1, DataTables.GetDouble(16))
        If PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(0)))) < PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(2)))) Then
            point3 = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(2)))
            point4 = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(0)))
        Else
            point3 = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(0)))
            point4 = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(2)))
        End If
        ' Same ordering for plane2: point5 gets the hit with the larger or equal Y and point6 the
        ' other.
        intersections = CurvePlaneIntersector.Intersect(RingCenterCurveSource.GetValue(Me), plane2, DataTables.GetDouble(16))
        If PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(0)))) < PointYReader2.GetY(IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(2)))) Then
            point5 = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(2)))
            point6 = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(0)))
        Else
            point5 = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(0)))
            point6 = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(intersections, DataTables.GetInt(2)))
        End If

        ' t1 to t6 are parameters on the center curve, in this order: its start, point5, point3,
        ' point4, point6 and its end. Each neighbouring pair bounds one trimmed piece below, so
        ' the pieces run start→point5→point3→point4→point6→end.
        CurveParameterFinder.ClosestPoint(RingCenterCurveSource.GetValue(Me), PointReader.GetStart(RingCenterCurveSource.GetValue(Me)), t1)
        CurveParameterFinder.ClosestPoint(RingCenterCurveSource.GetValue(Me), point5, t2)
        CurveParameterFinder.ClosestPoint(RingCenterCurveSource.GetValue(Me), point3, t3)
        CurveParameterFinder.ClosestPoint(RingCenterCurveSource.GetValue(Me), point4, t4)
        CurveParameterFinder.ClosestPoint(RingCenterCurveSource.GetValue(Me), point6, t5)
        CurveParameterFinder.ClosestPoint(RingCenterCurveSource.GetValue(Me), AnchorPointReader.GetEnd(RingCenterCurveSource.GetValue(Me)), t6)

        Dim create3 As Rhino.Geometry.NurbsCurve
        Dim create4 As Rhino.Geometry.NurbsCurve

        ' The middle three pieces go to RingSplineSetterB, C and D. The two outer pieces,
        ' start-to-point5 and point6-to-end, are joined, and the first joined curve is stored as
        ' the elongate curve.
        Try
            create3 = CurveConverter4.ToNurbsCurve(CurveTrimmer.Trim(RingCenterCurveSource.GetValue(Me), t1, t2))
            RingSplineSetterB.SetValue(Me, CurveConverter4.ToNurbsCurve(CurveTrimmer.Trim(RingCenterCurveSource.GetValue(Me), t2, t3)))
            RingSplineSetterC.SetValue(Me, CurveConverter4.ToNurbsCurve(CurveTrimmer.Trim(RingCenterCurveSource.GetValue(Me), t3, t4)))
            RingSplineSetterD.SetValue(Me, CurveConverter4.ToNurbsCurve(CurveTrimmer.Trim(RingCenterCurveSource.GetValue(Me), t4, t5)))
            create4 = CurveConverter4.ToNurbsCurve(CurveTrimmer.Trim(RingCenterCurveSource.GetValue(Me), t5, t6))
            ' This array has GetInt(4) elements. Only the GetInt(0) and GetInt(2) slots are
            ' filled, with the two outer pieces.
            Dim joinCurves As Rhino.Geometry.Curve() = New Rhino.Geometry.Curve(DataTables.GetInt(4) - 1) {}
            joinCurves(DataTables.GetInt(0)) = create3
            joinCurves(DataTables.GetInt(2)) = create4
            RingElongateCurveSetter.SetValue(Me, CurveConverter4.ToNurbsCurve(CurveArrayJoiner.Join(joinCurves)(DataTables.GetInt(0))))
        Catch ex As Exception
            ' Any exception in the block shows a message from StringTable and continues. Setters
            ' that ran before the failure keep their new values, and the later ones keep their old
            ' values.
            SingletonHolder478.ShowMessage(StringTable.GetString(89306), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(89116))
        End Try

        '_______________________________________________________________________________________________________

        If If(SingletonHolder519.GetJewelType(SingletonHolder456.GetCurrent(SingletonHolder455.GetInstance())) = DataTables.GetDouble(48), 1, 0) = DataTables.GetInt(0) Then
            ' Builds the curve set for the ring surface with the same four-way choice as
            ' AllCurves. The ring curves keep their slots, four ElongateCurveSource curves follow
            ' them, and the sweep curve comes last.
            If If(SingleLevelFlag.GetValue(Me), 1, 0) = DataTables.GetInt(0) Then
                Dim presplinecoursex As Curve() = Nothing
                ReDim presplinecoursex(DataTables.GetInt(25) - 1)
                presplinecoursex(DataTables.GetInt(0)) = RingCurveSource1.GetValue(Me)
                presplinecoursex(DataTables.GetInt(2)) = RingCurveSource2.GetValue(Me)
                presplinecoursex(DataTables.GetInt(4)) = RingCurveSource3.GetValue(Me)
                presplinecoursex(DataTables.GetInt(1)) = DocumentSource.GetValue(Me)
                presplinecoursex(DataTables.GetInt(5)) = RingCurveSource5.GetValue(Me)
                presplinecoursex(DataTables.GetInt(6)) = RingCurveSource6.GetValue(Me)
                presplinecoursex(DataTables.GetInt(7)) = RingCurveSource7.GetValue(Me)
                presplinecoursex(DataTables.GetInt(14)) = RingCurveSource8.GetValue(Me)
                presplinecoursex(DataTables.GetInt(9)) = ElongateCurveSource1.GetValue(Me)
                presplinecoursex(DataTables.GetInt(23)) = ElongateCurveSource2.GetValue(Me)
                presplinecoursex(DataTables.GetInt(11)) = ElongateCurveSource3.GetValue(Me)
                presplinecoursex(DataTables.GetInt(24)) = ElongateCurveSource4.GetValue(Me)
                presplinecoursex(DataTables.GetInt(8)) = SweepSource.GetValue(Me)
                curves = presplinecoursex
            Else
                ' Same variant as above but without RingCurveSource7. RingCurveSource8 moves into
                ' slot GetInt(7), and the elongate and sweep curves each move up one slot.
                Dim presplinecoursexa As Curve() = Nothing
                ReDim presplinecoursexa(DataTables.GetInt(8) - 1)
                presplinecoursexa(DataTables.GetInt(0)) = RingCurveSource1.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(2)) = RingCurveSource2.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(4)) = RingCurveSource3.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(1)) = DocumentSource.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(5)) = RingCurveSource5.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(6)) = RingCurveSource6.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(7)) = RingCurveSource8.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(14)) = ElongateCurveSource1.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(9)) = ElongateCurveSource2.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(23)) = ElongateCurveSource3.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(11)) = ElongateCurveSource4.GetValue(Me)
                presplinecoursexa(DataTables.GetInt(24)) = SweepSource.GetValue(Me)
                curves = presplinecoursexa
            End If
        Else
            If If(SingleLevelFlag.GetValue(Me), 1, 0) = DataTables.GetInt(0) Then
                ' Variant without RingCurveSource6, with RingCurveSource7 in slot GetInt(6). The
                ' remaining slots match the variant just above.
                Dim presplinecoursexaa As Curve() = Nothing
                ReDim presplinecoursexaa(DataTables.GetInt(8) - 1)
                presplinecoursexaa(DataTables.GetInt(0)) = RingCurveSource1.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(2)) = RingCurveSource2.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(4)) = RingCurveSource3.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(1)) = DocumentSource.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(5)) = RingCurveSource5.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(6)) = RingCurveSource7.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(7)) = RingCurveSource8.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(14)) = ElongateCurveSource1.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(9)) = ElongateCurveSource2.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(23)) = ElongateCurveSource3.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(11)) = ElongateCurveSource4.GetValue(Me)
                presplinecoursexaa(DataTables.GetInt(24)) = SweepSource.GetValue(Me)
                curves = presplinecoursexaa
            Else
                ' Variant without RingCurveSource6 or RingCurveSource7. It is the shortest array,
                ' sized from GetInt(24), with SweepSource in slot GetInt(11).
                Dim presplinecoursexab As Curve() = Nothing
                ReDim presplinecoursexab(DataTables.GetInt(24) - 1)
                presplinecoursexab(DataTables.GetInt(0)) = RingCurveSource1.GetValue(Me)
                presplinecoursexab(DataTables.GetInt(2)) = RingCurveSource2.GetValue(Me)
                presplinecoursexab(DataTables.GetInt(4)) = RingCurveSource3.GetValue(Me)
                presplinecoursexab(DataTables.GetInt(1)) = DocumentSource.GetValue(Me)
                presplinecoursexab(DataTables.GetInt(5)) = RingCurveSource5.GetValue(Me)
                presplinecoursexab(DataTables.GetInt(6)) = RingCurveSource8.GetValue(Me)
                presplinecoursexab(DataTables.GetInt(7)) = ElongateCurveSource1.GetValue(Me)
                presplinecoursexab(DataTables.GetInt(14)) = ElongateCurveSource2.GetValue(Me)
                presplinecoursexab(DataTables.GetInt(9)) = ElongateCurveSource3.GetValue(Me)
                presplinecoursexab(DataTables.GetInt(23)) = ElongateCurveSource4.GetValue(Me)
                presplinecoursexab(DataTables.GetInt(11)) = SweepSource.GetValue(Me)
                curves = presplinecoursexab
            End If
        End If

        ' The ring surface stored here is the result of BrepMatchFinder.Find over the chosen curve
        ' set, with table parameters and the document's tolerance. Everything below reads it back
        ' through RingSurfaceSource.
        RingSurfaceSetter.SetValue(Me, BrepMatchFinder.Find(curves, DataTables.GetInt(2), DataTables.GetDouble(16), DataTables.GetDouble(10), ToleranceProvider.GetTolerance(doc), DataTables.GetInt(0)))

        '_______________________________________________________________________________________________________ [CONTROL] ALLIGN NORMALS

        domainU = SurfaceDomain.GetDomain(RingSurfaceSource.GetValue(Me), DataTables.GetInt(0))
        ' framePlane is evaluated at (first + second domain item) / DataTables.GetDouble(1) in
        ' both U and V. The same formula is repeated after each change to the surface so that
        ' framePlane always matches the currently stored surface.
        domainV = SurfaceDomain.GetDomain(RingSurfaceSource.GetValue(Me), DataTables.GetInt(2))
        SurfaceTrimmer.FrameAt(RingSurfaceSource.GetValue(Me), (IntervalAccessor.GetItem(domainU, DataTables.GetInt(0)) + IntervalAccessor.GetItem(domainU, DataTables.GetInt(2))) / DataTables.GetDouble(1), (IntervalAccessor.GetItem(domainV, DataTables.GetInt(0)) + IntervalAccessor.GetItem(domainV, DataTables.GetInt(2))) / DataTables.GetDouble(1), framePlane)

        ' If component B of the frame axis is larger in magnitude than component A, the surface is
        ' transposed and the frame is taken again. After that, the sign tests below check the
        ' direction whose A component is the larger one. Transposing must come first, or the
        ' reversals would act on the other direction.
        If AbsoluteDistanceProvider.Abs(VectorAxisClassifierA.GetComponent(PlaneAxisGetter.GetAxis(framePlane))) < AbsoluteDistanceProvider.Abs(VectorAxisClassifierB.GetComponent(PlaneAxisGetter.GetAxis(framePlane))) Then
            RingSurfaceSetter.SetValue(Me, SurfaceTransposer.Transpose(RingSurfaceSource.GetValue(Me)))
            domainU = SurfaceDomain.GetDomain(RingSurfaceSource.GetValue(Me), DataTables.GetInt(0))
            domainV = SurfaceDomain.GetDomain(RingSurfaceSource.GetValue(Me), DataTables.GetInt(2))
            SurfaceTrimmer.FrameAt(RingSurfaceSource.GetValue(Me), (IntervalAccessor.GetItem(domainU, DataTables.GetInt(0)) + IntervalAccessor.GetItem(domainU, DataTables.GetInt(2))) / DataTables.GetDouble(1), (IntervalAccessor.GetItem(domainV, DataTables.GetInt(0)) + IntervalAccessor.GetItem(domainV, DataTables.GetInt(2))) / DataTables.GetDouble(1), framePlane)
        End If

        ' A negative-side A component, below DataTables.GetDouble(13), reverses the surface in
        ' direction GetInt(0) and refreshes the frame before the normal is tested.
        If VectorAxisClassifierA.GetComponent(PlaneAxisGetter.GetAxis(framePlane)) < DataTables.GetDouble(13) Then
            RingSurfaceSetter.SetValue(Me, SurfaceReverser.Reverse(RingSurfaceSource.GetValue(Me), DataTables.GetInt(0)))
            domainU = SurfaceDomain.GetDomain(RingSurfaceSource.GetValue(Me), DataTables.GetInt(0))
            domainV = SurfaceDomain.GetDomain(RingSurfaceSource.GetValue(Me), DataTables.GetInt(2))
            SurfaceTrimmer.FrameAt(RingSurfaceSource.GetValue(Me), (IntervalAccessor.GetItem(domainU, DataTables.GetInt(0)) + IntervalAccessor.GetItem(domainU, DataTables.GetInt(2))) / DataTables.GetDouble(1), (IntervalAccessor.GetItem(domainV, DataTables.GetInt(0)) + IntervalAccessor.GetItem(domainV, DataTables.GetInt(2))) / DataTables.GetDouble(1), framePlane)
        End If

        ' If the normal's B component is below the same threshold, the surface is reversed in
        ' direction GetInt(2) instead. This leaves the axis test above unaffected.
        If VectorAxisClassifierB.GetComponent(NormalCalc.GetNormal(framePlane)) < DataTables.GetDouble(13) Then
            RingSurfaceSetter.SetValue(Me, SurfaceReverser.Reverse(RingSurfaceSource.GetValue(Me), DataTables.GetInt(2)))
            domainU = SurfaceDomain.GetDomain(RingSurfaceSource.GetValue(Me), DataTables.GetInt(0))
            domainV = SurfaceDomain.GetDomain(RingSurfaceSource.GetValue(Me), DataTables.GetInt(2))
            SurfaceTrimmer.FrameAt(RingSurfaceSource.GetValue(Me), (IntervalAccessor.GetItem(domainU, DataTables.GetInt(0)) + IntervalAccessor.GetItem(domainU, DataTables.GetInt(2))) / DataTables.GetDouble(1), (IntervalAccessor.GetItem(domainV, DataTables.GetInt(0)) + IntervalAccessor.GetItem(domainV, DataTables.GetInt(2))) / DataTables.GetDouble(1), framePlane)
        End If

        ' Rebuilds the oriented surface with table-supplied degree and count arguments. The patch,
        ' remesh and non-patch brep below all start from this rebuilt surface.
        RingSurfaceSetter.SetValue(Me, SurfaceRebuilder.Rebuild(RingSurfaceSource.GetValue(Me), DataTables.GetInt(1), DataTables.GetInt(1), DataTables.GetInt(18), DataTables.GetInt(16)))

        '_______________________________________________________________________________________________________

        Dim patchMesh As Rhino.Geometry.Mesh
        Dim patchBrep As Rhino.Geometry.Brep
        Dim closestU As Double
        Dim closestV As Double
        Dim nspointlist As Rhino.Geometry.Collections.NurbsSurfacePointList
        Dim cpoint3 As Rhino.Geometry.Point3d
        Dim cpoint4 As Rhino.Geometry.Point3d
        Dim cpoint5 As Rhino.Geometry.Point3d
        Dim double10 As Double
        Dim double11 As Double
        Dim splitBreps As Rhino.Geometry.Brep()
        Dim chosenBrep As Rhino.Geometry.Brep
        Dim bbox3 As Rhino.Geometry.BoundingBox

        ' In patch mode the ring brep becomes a patch fitted to a mesh of the ring surface and to
        ' the center curve. Otherwise it is simply the rebuilt surface as a brep.
        If PatchModeFlag.GetValue(Me) Then
            ' A span value below DataTables.GetDouble(21) is stored as DataTables.GetDouble(222)
            ' before it is used, and the stored value persists for later calls.
            If PatchSpanSource.GetValue(Me) < DataTables.GetDouble(21) Then PatchSpanSetter.SetValue(Me, DataTables.GetDouble(222))
            ' Only the first mesh produced from the surface brep is used. It and the center curve
            ' make up the patch inputs.
            patchMesh = MeshFactory.CreateFromBrep(BrepSelector2.ToBrep(RingSurfaceSource.GetValue(Me)))(DataTables.GetInt(0))
            Dim patchGeometry As Rhino.Geometry.GeometryBase() = New Rhino.Geometry.GeometryBase(DataTables.GetInt(4) - 1) {}
            patchGeometry(DataTables.GetInt(0)) = patchMesh
            patchGeometry(DataTables.GetInt(2)) = RingCenterCurveSource.GetValue(Me)
            ' The first span count is the rounded span value. The second is the span divided by
            ' DataTables.GetDouble(58), rounded twice and truncated by Fix. The Boolean array is
            ' newly created, so all its GetInt(5) entries are False.
            patchBrep = BrepBuilder.CreatePatch(patchGeometry, Nothing, CInt(Fix(SingletonHolder465.RoundValue(PatchSpanSource.GetValue(Me)))), CInt(Fix(SingletonHolder465.RoundValue(SingletonHolder464.RoundTo(PatchSpanSource.GetValue(Me) / DataTables.GetDouble(58), DataTables.GetInt(0))))), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0, DataTables.GetDouble(21), DataTables.GetDouble(21), DataTables.GetDouble(21), New Boolean(DataTables.GetInt(5) - 1) {}, DataTables.GetDouble(16))
            ' Takes the normal of the first face at (GetDouble(13), GetDouble(13)) and flips the
            ' brep when the normal's Z exceeds that value. The patch always ends with this Z at or
            ' below the threshold.
            Dim pointz12 As Rhino.Geometry.Vector3d = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(patchBrep), DataTables.GetInt(0)), DataTables.GetDouble(13), DataTables.GetDouble(13))
            If VectorAxisClassifierC.GetZ(pointz12) > DataTables.GetDouble(13) Then BrepFlipper.Flip(patchBrep)
            SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(patchBrep), DataTables.GetInt(0)), OriginProvider.GetOrigin(), closestU, closestV)
            ' Reads three control points that share index GetInt(2): one steps to GetInt(4) in the
            ' first index, the other in the second index. double10 and double11 are then the
            ' spacings along the two directions.
            nspointlist = SurfaceAccessor.GetPoints(SurfaceConverter.ToNurbsSurface(FaceExtractor.GetFace(BrepAccess.GetFaces(patchBrep), DataTables.GetInt(0))))
            ControlPointReader.GetPoint(nspointlist, DataTables.GetInt(2), DataTables.GetInt(2), cpoint3)
            ControlPointReader.GetPoint(nspointlist, DataTables.GetInt(4), DataTables.GetInt(2), cpoint4)
            ControlPointReader.GetPoint(nspointlist, DataTables.GetInt(2), DataTables.GetInt(4), cpoint5)
            double10 = PointDistance.Between(cpoint3, cpoint4)
            double11 = PointDistance.Between(cpoint3, cpoint5)
            ' When the spacings are uneven either way, beyond DataTables.GetDouble(81), the patch
            ' is built again with the two span counts swapped. For example, spacings of 3 and 1
            ' give a ratio of 3, and the rebuild happens only if 3 exceeds the table limit. A zero
            ' spacing makes the division Infinity and forces a rebuild. Two zero spacings give
            ' NaN, where both comparisons are False.
            If double10 / double11 > DataTables.GetDouble(81) Or double11 / double10 > DataTables.GetDouble(81) Then
                Dim patchGeometry2 As Rhino.Geometry.GeometryBase() = New Rhino.Geometry.GeometryBase(DataTables.GetInt(4) - 1) {}
                patchGeometry2(DataTables.GetInt(0)) = patchMesh
                patchGeometry2(DataTables.GetInt(2)) = RingCenterCurveSource.GetValue(Me)
                ' The swapped build gets the same orientation flip but no second spacing check, so
                ' its result is kept as it is.
                patchBrep = BrepBuilder.CreatePatch(patchGeometry2, Nothing, CInt(Fix(SingletonHolder465.RoundValue(SingletonHolder464.RoundTo(PatchSpanSource.GetValue(Me) / DataTables.GetDouble(58), DataTables.GetInt(0))))), CInt(Fix(SingletonHolder465.RoundValue(PatchSpanSource.GetValue(Me)))), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0, DataTables.GetDouble(21), DataTables.GetDouble(21), DataTables.GetDouble(21), New Boolean(DataTables.GetInt(5) - 1) {}, DataTables.GetDouble(16))
                Dim pointz13 As Rhino.Geometry.Vector3d = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(patchBrep), DataTables.GetInt(0)), DataTables.GetDouble(13), DataTables.GetDouble(13))
                If VectorAxisClassifierC.GetZ(pointz13) > DataTables.GetDouble(13) Then BrepFlipper.Flip(patchBrep)
            End If
            RingBrepSetter.SetValue(Me, BrepDuplicator.Duplicate(patchBrep))
            ' Each offset test compares offset = DataTables.GetDouble(13) as 1/0 with GetInt(0).
            ' If either test matches, the patch is trimmed by the current document's cutter.
            If If(ProfileOffsetSourceA.GetValue(Me) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Or If(ProfileOffsetSourceB.GetValue(Me) = DataTables.GetDouble(13), 1, 0) = DataTables.GetInt(0) Then
                ' Only the first face of the patch is split, at tolerance
                ' DataTables.GetDouble(96).
                TrimBrepSetter.SetValue(Me, BrepSelector2.ToBrep(FaceExtractor.GetFace(BrepAccess.GetFaces(RingBrepSource.GetValue(Me)), DataTables.GetInt(0))))
                splitBreps = BrepSplitter.Split(TrimBrepSource.GetValue(Me), CutterSource.GetCutter(SingletonHolder456.GetCurrent(SingletonHolder455.GetInstance())), DataTables.GetDouble(96))
                ' With fewer pieces than the two indexes below need, a message is shown and
                ' the unsplit patch is kept.
                If splitBreps.Length < DataTables.GetInt(4) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(89184), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(89116))
                Else
                ' Compares the X of the bounding-box corner read from the first two pieces and
                ' keeps the piece with the smaller corner X. For corners at X = -4 and X = 2,
                ' piece GetInt(0) is kept. Any pieces beyond the first two are ignored.
                bbox3 = BoundingBoxFactory.GetBoundingBox(splitBreps(DataTables.GetInt(0)), DataTables.GetInt(2) <> 0)
                Dim firstX As Double = PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(bbox3))
                bbox3 = BoundingBoxFactory.GetBoundingBox(splitBreps(DataTables.GetInt(2)), DataTables.GetInt(2) <> 0)
                If firstX < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(bbox3)) Then
                    chosenBrep = splitBreps(DataTables.GetInt(0))
                Else
                    chosenBrep = splitBreps(DataTables.GetInt(2))
                End If
                RingBrepSetter.SetValue(Me, BrepDuplicator.Duplicate(chosenBrep))
                ' The kept piece gets the same orientation flip and spacing check as the untrimmed
                ' patch.
                patchBrep = BrepDuplicator.Duplicate(RingBrepSource.GetValue(Me))
                Dim pointz14 As Rhino.Geometry.Vector3d = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(patchBrep), DataTables.GetInt(0)), DataTables.GetDouble(13), DataTables.GetDouble(13))
                If VectorAxisClassifierC.GetZ(pointz14) > DataTables.GetDouble(13) Then BrepFlipper.Flip(patchBrep)
                SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(patchBrep), DataTables.GetInt(0)), OriginProvider.GetOrigin(), closestU, closestV)
                nspointlist = SurfaceAccessor.GetPoints(SurfaceConverter.ToNurbsSurface(FaceExtractor.GetFace(BrepAccess.GetFaces(patchBrep), DataTables.GetInt(0))))
                ControlPointReader.GetPoint(nspointlist, DataTables.GetInt(2), DataTables.GetInt(2), cpoint3)
                ' These reads use the same indexes as the first check, only in a different order,
                ' so cpoint4 and cpoint5 mean the same as before.
                ControlPointReader.GetPoint(nspointlist, DataTables.GetInt(2), DataTables.GetInt(4), cpoint5)
                ControlPointReader.GetPoint(nspointlist, DataTables.GetInt(4), DataTables.GetInt(2), cpoint4)
                double10 = PointDistance.Between(cpoint3, cpoint4)
                double11 = PointDistance.Between(cpoint3, cpoint5)
                If double10 / double11 > DataTables.GetDouble(81) Or double11 / double10 > DataTables.GetDouble(81) Then
                    Dim patchGeometry3 As Rhino.Geometry.GeometryBase() = New Rhino.Geometry.GeometryBase(DataTables.GetInt(4) - 1) {}
                    patchGeometry3(DataTables.GetInt(0)) = patchMesh
                    patchGeometry3(DataTables.GetInt(2)) = RingCenterCurveSource.GetValue(Me)
                    ' This rebuild starts from the full mesh and center curve, not from the kept
                    ' piece. When it runs, the stored ring brep is therefore an untrimmed patch
                    ' with swapped span counts.
                    patchBrep = BrepBuilder.CreatePatch(patchGeometry3, Nothing, CInt(Fix(SingletonHolder465.RoundValue(SingletonHolder464.RoundTo(PatchSpanSource.GetValue(Me) / DataTables.GetDouble(58), DataTables.GetInt(0))))), CInt(Fix(SingletonHolder465.RoundValue(PatchSpanSource.GetValue(Me)))), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0, DataTables.GetDouble(21), DataTables.GetDouble(21), DataTables.GetDouble(21), New Boolean(DataTables.GetInt(5) - 1) {}, DataTables.GetDouble(16))
                    Dim pointz15 As Rhino.Geometry.Vector3d = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(patchBrep), DataTables.GetInt(0)), DataTables.GetDouble(13), DataTables.GetDouble(13))
                    If VectorAxisClassifierC.GetZ(pointz15) > DataTables.GetDouble(13) Then BrepFlipper.Flip(patchBrep)
                End If
                RingBrepSetter.SetValue(Me, BrepDuplicator.Duplicate(patchBrep))
                End If
            End If
        Else
            ' Without patch mode the ring brep is the rebuilt surface itself, with no trimming.
            RingBrepSetter.SetValue(Me, BrepSelector2.ToBrep(RingSurfaceSource.GetValue(Me)))
        End If

        '_______________________________________________________________________________________________________ RING GUIDE CURVE

        current = SingletonHolder456.GetCurrent(SingletonHolder455.GetInstance())
        ' Finds where the center curve is closest to the sweep's end, overwriting t1. The guide
        ' curve is centered on that point.
        CurveParameterFinder.ClosestPoint(RingCenterCurveSource.GetValue(Me), AnchorPointReader.GetEnd(SweepSource.GetValue(Me)), t1)
        centerPoint = CurvePointEvaluator.PointAt(RingCenterCurveSource.GetValue(Me), t1)
        ' The three guide points share Y and Z. The outer two are shifted in X by ± the current
        ' scale × DataTables.GetDouble(227). For example, a center at (10, 0, 3) with a shift of k
        ' gives (10-k, 0, 3), (10, 0, 3) and (10+k, 0, 3).
        Dim guidePoints As Rhino.Geometry.Point3d() = New Rhino.Geometry.Point3d(DataTables.GetInt(1) - 1) {}
        guidePoints(DataTables.GetInt(0)) = New Rhino.Geometry.Point3d(PointXReader2.GetX(centerPoint) - SingletonHolder468.GetScale(current) * DataTables.GetDouble(227), PointYReader2.GetY(centerPoint), CoordinateZ.GetZ(centerPoint))
        guidePoints(DataTables.GetInt(2)) = centerPoint
        guidePoints(DataTables.GetInt(4)) = New Rhino.Geometry.Point3d(PointXReader2.GetX(centerPoint) + SingletonHolder468.GetScale(current) * DataTables.GetDouble(227), PointYReader2.GetY(centerPoint), CoordinateZ.GetZ(centerPoint))
        ' Interpolates through the three points. CType then requires the result to be a NurbsCurve
        ' at runtime before it is passed, with the center curve, to the sweep factory.
        geo = CurveInterpolator.Interpolate(guidePoints, DataTables.GetInt(1), CType(DataTables.GetInt(0), Rhino.Geometry.CurveKnotStyle), Nothing, Nothing)
        SweepResultSetter.SetValue(Me, SweepSurfaceFactory.Create(doc, RingCenterCurveSource.GetValue(Me), CType(geo, Rhino.Geometry.NurbsCurve), DataTables.GetInt(2) <> 0))

        ' projectedBottom is the first projection of the bottom curve onto the ring brep, using
        ' NullVectorSource's vector. When the flag is off it stays Nothing, and that Nothing is
        ' still placed in the remesh curve arrays below.
        If BottomCurveFlag.GetValue(Me) Then projectedBottom = CurveProjector.Project(BottomCurveSource.GetValue(Me), RingBrepSource.GetValue(Me), NullVectorSource.GetVector(), DataTables.GetDouble(16))(DataTables.GetInt(0))

        Dim create5 As Rhino.Geometry.NurbsCurve
        Dim create6 As Rhino.Geometry.NurbsCurve
        Dim crvx As Rhino.Geometry.Curve
        Dim crvxa As Rhino.Geometry.Curve

        ' Projects the three side curves onto the ring brep and rebuilds the first result of each.
        ' create5 and create6 are joined into joinedSides, and sideRail is kept on its own. When
        ' this flag is off, joinedSides and sideRail stay Nothing for the remesh and sides stages.
        If SideCurvesFlag.GetValue(Me) Then
            create5 = CurveOffsetter.Rebuild(CurveProjector.Project(SideCurveSource1.GetValue(Me), RingBrepSource.GetValue(Me), NullVectorSource.GetVector(), DataTables.GetDouble(16))(DataTables.GetInt(0)), DataTables.GetInt(11), DataTables.GetInt(1), DataTables.GetInt(0) <> 0)
            create6 = CurveOffsetter.Rebuild(CurveProjector.Project(SideCurveSource2.GetValue(Me), RingBrepSource.GetValue(Me), NullVectorSource.GetVector(), DataTables.GetDouble(16))(DataTables.GetInt(0)), DataTables.GetInt(11), DataTables.GetInt(1), DataTables.GetInt(0) <> 0)
            sideRail = CurveOffsetter.Rebuild(CurveProjector.Project(SideCurveSource3.GetValue(Me), RingBrepSource.GetValue(Me), NullVectorSource.GetVector(), DataTables.GetDouble(16))(DataTables.GetInt(0)), DataTables.GetInt(11), DataTables.GetInt(1), DataTables.GetInt(0) <> 0)

            Dim sideCurves As Rhino.Geometry.Curve() = New Rhino.Geometry.Curve(DataTables.GetInt(4) - 1) {}
            sideCurves(DataTables.GetInt(0)) = create5
            sideCurves(DataTables.GetInt(2)) = create6
            joinedSides = CurveArrayFactory.Join(sideCurves, DataTables.GetDouble(16))(DataTables.GetInt(0))

            Dim point_list As Rhino.Geometry.Point3d() = New Rhino.Geometry.Point3d(DataTables.GetInt(4) - 1) {}
            ' Each guide starts at sideRail's start raised by SideCurveLiftSource. A start of (1,
            ' 2, 3) with a lift of 0.5 gives (1, 2, 3.5).
            point_list(DataTables.GetInt(0)) = New Rhino.Geometry.Point3d(PointXReader2.GetX(PointReader.GetStart(sideRail)), PointYReader2.GetY(PointReader.GetStart(sideRail)), CoordinateZ.GetZ(PointReader.GetStart(sideRail)) + SideCurveLiftSource.GetValue(Me))
            point_list(DataTables.GetInt(2)) = AnchorPointReader.GetEnd(create5)
            ' The two guides that meet at the lifted point get opposite start tangents:
            ' UnitVectorProvider's vector and its reverse. This lets them join there into
            ' joinedGuides.
            crvx = CurveInterpolator.Interpolate(point_list, DataTables.GetInt(1), CType(DataTables.GetInt(0), Rhino.Geometry.CurveKnotStyle), UnitVectorProvider.GetVector(), Nothing)

            Dim point_lista As Rhino.Geometry.Point3d() = New Rhino.Geometry.Point3d(DataTables.GetInt(4) - 1) {}
            point_lista(DataTables.GetInt(0)) = New Rhino.Geometry.Point3d(PointXReader2.GetX(PointReader.GetStart(sideRail)), PointYReader2.GetY(PointReader.GetStart(sideRail)), CoordinateZ.GetZ(PointReader.GetStart(sideRail)) + SideCurveLiftSource.GetValue(Me))
            point_lista(DataTables.GetInt(2)) = AnchorPointReader.GetEnd(create6)
            crvxa = CurveInterpolator.Interpolate(point_lista, DataTables.GetInt(1), CType(DataTables.GetInt(0), Rhino.Geometry.CurveKnotStyle), VectorUnitizer.Reverse(UnitVectorProvider.GetVector()), Nothing)

            Dim guideCurves As Rhino.Geometry.Curve() = New Rhino.Geometry.Curve(DataTables.GetInt(4) - 1) {}
            guideCurves(DataTables.GetInt(0)) = crvx
            guideCurves(DataTables.GetInt(2)) = crvxa
            joinedGuides = CurveArrayFactory.Join(guideCurves, DataTables.GetDouble(16))(DataTables.GetInt(0))

            Dim point_listb As Rhino.Geometry.Point3d() = New Rhino.Geometry.Point3d(DataTables.GetInt(4) - 1) {}
            point_listb(DataTables.GetInt(0)) = New Rhino.Geometry.Point3d(PointXReader2.GetX(PointReader.GetStart(sideRail)), PointYReader2.GetY(PointReader.GetStart(sideRail)), CoordinateZ.GetZ(PointReader.GetStart(sideRail)) + SideCurveLiftSource.GetValue(Me))
            point_listb(DataTables.GetInt(2)) = AnchorPointReader.GetEnd(sideRail)
            ' centerGuide runs from the same lifted point to sideRail's end, starting along
            ' DefaultPlaneFactory's normal.
            centerGuide = CurveInterpolator.Interpolate(point_listb, DataTables.GetInt(1), CType(DataTables.GetInt(0), Rhino.Geometry.CurveKnotStyle), DefaultPlaneFactory.GetNormal(), Nothing)
        End If

        '_______________________________________________________________________________________________________ SUBD RING

        Dim activeInsert As Insert
        Dim qpr4 As Rhino.Geometry.QuadRemeshParameters
        Dim qualityRenderMesh As Rhino.Geometry.Mesh
        Dim cres_sd As Rhino.Geometry.SubDCreationOptions
        Dim subd2 As Rhino.Geometry.SubD

        ' The SubD stage needs SubD to be enabled and the flag-settings test to equal GetInt(0).
        ' When it is skipped, RingSubDSource keeps whatever it held before.
        If SubDEnabledCheck.IsEnabled(current) And If(FlagSettingsReader.GetFlag(current), 1, 0) = DataTables.GetInt(0) Then
            activeInsert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
            qpr4 = New Rhino.Geometry.QuadRemeshParameters()
            ' Remesh target edge length comes from MeshEdgeLengthSource. The SubD options use
            ' table values cast to the InteriorCreaseOption and ConvexCornerOption enums.
            QuadRemeshSetterA.SetValue(qpr4, MeshEdgeLengthSource.GetValue(Me))
            QuadRemeshSetterB.SetValue(qpr4, DataTables.GetInt(2) <> 0)
            QuadRemeshSetterC.SetValue(qpr4, DataTables.GetInt(4))
            cres_sd = New Rhino.Geometry.SubDCreationOptions()
            SubDOptionsSetterA.SetValue(cres_sd, DataTables.GetInt(2) <> 0)
            SubDOptionsSetterB.SetValue(cres_sd, CType(DataTables.GetInt(4), Rhino.Geometry.SubDCreationOptions.InteriorCreaseOption))
            SubDOptionsSetterC.SetValue(cres_sd, CType(DataTables.GetInt(4), Rhino.Geometry.SubDCreationOptions.ConvexCornerOption))
            QuadRemeshSetterA.SetValue(qpr4, MeshEdgeLengthSource.GetValue(Me))
            ' Both branches pass the same three guide curves. Only the remeshed brep differs: the
            ' stored ring brep in patch mode, and a fresh brep from the rebuilt surface otherwise.
            If PatchModeFlag.GetValue(Me) Then
                Dim remeshCurves As Rhino.Geometry.Curve() = New Rhino.Geometry.Curve(DataTables.GetInt(1) - 1) {}
                remeshCurves(DataTables.GetInt(0)) = projectedBottom
                remeshCurves(DataTables.GetInt(2)) = joinedSides
                remeshCurves(DataTables.GetInt(4)) = sideRail
                qualityRenderMesh = QuadRemesher.Remesh(RingBrepSource.GetValue(Me), qpr4, remeshCurves)
            Else
                Dim remeshCurves2 As Rhino.Geometry.Curve() = New Rhino.Geometry.Curve(DataTables.GetInt(1) - 1) {}
                remeshCurves2(DataTables.GetInt(0)) = projectedBottom
                remeshCurves2(DataTables.GetInt(2)) = joinedSides
                remeshCurves2(DataTables.GetInt(4)) = sideRail
                qualityRenderMesh = QuadRemesher.Remesh(BrepSelector2.ToBrep(RingSurfaceSource.GetValue(Me)), qpr4, remeshCurves2)
            End If
            ' Converts the SubD, then compares the Z of the bounding-box corner read from the
            ' converted copy and from the ring brep. When the SubD's corner is higher, the stored
            ' SubD is flipped; subd2 is not.
            RingSubDSetter.SetValue(Me, SubDFactory.CreateFromMesh(qualityRenderMesh, cres_sd))
            subd2 = SubDConverter.Convert(RingSubDSource.GetValue(Me), DataTables.GetDouble(21), DataTables.GetInt(0) <> 0)
            bbox3 = BoundingBoxFactory.GetBoundingBox(subd2, DataTables.GetInt(2) <> 0)
            Dim subdZ As Double = CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(bbox3))
            bbox3 = BoundingBoxFactory.GetBoundingBox(RingBrepSource.GetValue(Me), DataTables.GetInt(2) <> 0)
            If subdZ > CoordinateZ.GetZ(BoundingBoxCurveReader.GetCorner(bbox3)) Then SubDFlipper.Flip(RingSubDSource.GetValue(Me))
        End If

        '_______________________________________________________________________________________________________ BOTTOM

        Dim bottomLine As Rhino.Geometry.Line
        Dim point_listss As Rhino.Geometry.Point3d()
        Dim point3dx As Rhino.Geometry.Point3d
        Dim double6 As Double
        Dim double7 As Double
        Dim normalVector As Rhino.Geometry.Vector3d
        Dim offsetVector As Rhino.Geometry.Vector3d
        Dim point3d7 As Rhino.Geometry.Point3d
        Dim surface2 As Rhino.Geometry.Surface
        Dim brep5 As Rhino.Geometry.Brep
        Dim curves3 As Rhino.Geometry.Curve()
        Dim num1 As Integer
        Dim num2 As Integer
        Dim sdvertex2 As Rhino.Geometry.SubDVertex
        Dim point3d9 As Rhino.Geometry.Point3d
        Dim point3d10 As Rhino.Geometry.Point3d
        Dim vector3d6 As Rhino.Geometry.Vector3d
        Dim vector3d7 As Rhino.Geometry.Vector3d
        Dim point3d11 As Rhino.Geometry.Point3d

        ' Needs SubD enabled and the bottom flag. It edits RingSubDSource, which the stage above
        ' sets only when its extra flag test also passes.
        If SubDEnabledCheck.IsEnabled(current) And BottomCurveFlag.GetValue(Me) Then
            Dim lineStart As Rhino.Geometry.Point3d = New Rhino.Geometry.Point3d(PointXReader2.GetX(BottomPointSource.GetValue(Me)), PointYReader2.GetY(BottomPointSource.GetValue(Me)), DataTables.GetDouble(43))
            ' A vertical line at the bottom point's X and Y, between Z = DataTables.GetDouble(43)
            ' and DataTables.GetDouble(12), is intersected with the ring brep. The first hit
            ' becomes point3dx.
            bottomLine = New Rhino.Geometry.Line(lineStart, New Rhino.Geometry.Point3d(PointXReader2.GetX(BottomPointSource.GetValue(Me)), PointYReader2.GetY(BottomPointSource.GetValue(Me)), DataTables.GetDouble(12)))
            Dim create8 As Rhino.Geometry.NurbsCurve = CurveConverter2.ToNurbsCurve(bottomLine)
            Dim brepx As Rhino.Geometry.Brep = RingBrepSource.GetValue(Me)
            curves3 = Nothing
            CurveSplitter4.Intersect(create8, brepx, DataTables.GetDouble(21), curves3, point_listss)
            point3dx = point_listss(DataTables.GetInt(0))
            SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetFace(BrepAccess.GetFaces(RingBrepSource.GetValue(Me)), DataTables.GetInt(0)), point3dx, double6, double7)
            ' The face normal at the hit is turned to point up, compared against
            ' DataTables.GetDouble(13). point3d7 is the hit pushed along that normal by
            ' BottomOffsetSource, and it seeds the bottom surface built from projectedBottom.
            normalVector = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(RingBrepSource.GetValue(Me)), DataTables.GetInt(0)), double6, double7)
            If VectorAxisClassifierC.GetZ(normalVector) < DataTables.GetDouble(13) Then VectorNormalizer.Reverse(normalVector)
            offsetVector = VectorScaler3.Scale(BottomOffsetSource.GetValue(Me), normalVector)
            point3d7 = MidpointCalculator.Add(point3dx, offsetVector)
            surface2 = BottomSurfaceFactory.Create(doc, projectedBottom, point3d7)
            ' The bottom curve is extruded by DataTables.GetDouble(34), moved in Z by
            ' DataTables.GetDouble(11), and its orientation is checked. The result is the volume
            ' that decides which vertices move.
            brep5 = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(BottomCurveSource.GetValue(Me), DataTables.GetDouble(34), DataTables.GetInt(2) <> 0))
            SurfaceSetter.Translate(brep5, New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(11)))
            If If(CInt(BrepOrientationReader.GetOrientation(brep5)) = DataTables.GetInt(2), 1, 0) = DataTables.GetInt(0) Then BrepFlipper.Flip(brep5)
            ' Walks vertex indexes from GetInt(0) to the last index in steps of GetInt(2). Finder
            ' results of Nothing are skipped, so gaps in the index range are harmless.
            num1 = SubDVertexIndex.GetLastIndex(SubDVertexListAccess.GetVertices(RingSubDSource.GetValue(Me)))
            num2 = DataTables.GetInt(0)
            While num2 <= num1
                sdvertex2 = SubDVertexFinder.Find(SubDVertexListAccess.GetVertices(RingSubDSource.GetValue(Me)), num2)
                If sdvertex2 IsNot Nothing Then
                    point3d9 = SubDVertexPointReader.GetPoint(sdvertex2)
                    ' Containment uses a tolerance of the current scale ×
                    ' DataTables.GetDouble(16). Only vertices inside the extruded volume are
                    ' moved.
                    If PointContainment.IsInside(brep5, point3d9, SingletonHolder468.GetScale(current) * DataTables.GetDouble(16), DataTables.GetInt(0) <> 0) Then
                        SurfaceClosestPointSetter.ClosestPoint(surface2, point3d9, double6, double7)
                        point3d10 = SurfacePointEvaluator.PointAt(surface2, double6, double7)
                        vector3d6 = CurveFactory2.VectorBetween(point3d10, point3d9)
                        ' The vertex moves by DataTables.GetDouble(264) times the vector between
                        ' its closest point on the bottom surface and itself. For example, with
                        ' factor f and a gap of 1 along Z, the vertex shifts by f along Z.
                        vector3d7 = VectorScaler3.Scale(DataTables.GetDouble(264), vector3d6)
                        point3d11 = MidpointCalculator.Add(point3d9, vector3d7)
                        SubDVertexPointSetter.SetPoint(sdvertex2, point3d11, DataTables.GetInt(0) <> 0)
                    End If
                End If
                num2 += DataTables.GetInt(2)
            End While
            ' Called once after the loop, so every vertex move is made before the SubD's cached
            ' data is refreshed.
            SubDCacheUpdater.Update(RingSubDSource.GetValue(Me), DataTables.GetInt(0) <> 0)
        End If

        '_______________________________________________________________________________________________________ SIDES

        Dim create10 As Rhino.Geometry.NurbsCurve
        Dim startCircle As Rhino.Geometry.Circle
        Dim middleCircle As Rhino.Geometry.Circle
        Dim endCircle As Rhino.Geometry.Circle
        Dim brepz2 As Rhino.Geometry.Brep
        Dim create12 As Rhino.Geometry.NurbsCurve
        Dim brepz3 As Rhino.Geometry.Brep
        Dim num3 As Integer
        Dim num4 As Integer
        Dim sdvertex3 As Rhino.Geometry.SubDVertex
        Dim vertexPoint As Rhino.Geometry.Point3d
        Dim verticalLine As Rhino.Geometry.Line
        Dim hitPoints As Rhino.Geometry.Point3d()

        ' Needs SubD enabled and the side-curves flag, and reads joinedSides and sideRail from the
        ' guide stage. The first tube sweeps create10 through three circles. The two end circles
        ' have radius TubeRadius / DataTables.GetDouble(1), and the circle at sideRail's start has
        ' the full radius.
        If SubDEnabledCheck.IsEnabled(current) And SideCurvesFlag.GetValue(Me) Then
            create10 = CurveOffsetter.Rebuild(joinedSides, DataTables.GetInt(14), DataTables.GetInt(1), DataTables.GetInt(2) <> 0)
            CurveParameterFinder.ClosestPoint(create10, PointReader.GetStart(create10), t1)
            CurveParameterFinder.ClosestPoint(create10, PointReader.GetStart(sideRail), t2)
            CurveParameterFinder.ClosestPoint(create10, AnchorPointReader.GetEnd(create10), t3)
            ' Each circle lies in a plane normal to the rail's tangent, so the sections stand
            ' across the rail at the start, the sideRail junction and the end.
            startCircle = New Rhino.Geometry.Circle(New Rhino.Geometry.Plane(PointReader.GetStart(create10), NumberConverter.TangentAt(create10, t1)), TubeRadiusSource.GetValue(Me) / DataTables.GetDouble(1))
            middleCircle = New Rhino.Geometry.Circle(New Rhino.Geometry.Plane(PointReader.GetStart(sideRail), NumberConverter.TangentAt(create10, t2)), TubeRadiusSource.GetValue(Me))
            endCircle = New Rhino.Geometry.Circle(New Rhino.Geometry.Plane(AnchorPointReader.GetEnd(create10), NumberConverter.TangentAt(create10, t3)), TubeRadiusSource.GetValue(Me) / DataTables.GetDouble(1))
            Dim curves5 As Rhino.Geometry.Curve() = New Rhino.Geometry.Curve(DataTables.GetInt(1) - 1) {}
            curves5(DataTables.GetInt(0)) = CircleConverter.ToNurbsCurve(startCircle)
            curves5(DataTables.GetInt(2)) = CircleConverter.ToNurbsCurve(middleCircle)
            curves5(DataTables.GetInt(4)) = CircleConverter.ToNurbsCurve(endCircle)
            brepz2 = SweepBuilder.CreateSweep(create10, curves5, DataTables.GetInt(0) <> 0, DataTables.GetDouble(16))(DataTables.GetInt(0))
            ' The second tube follows the rebuilt sideRail. It has full radius at the shared
            ' start, where it meets the first tube, and the divided radius at its end. Only the
            ' first sweep result is kept, for both tubes.
            create12 = CurveOffsetter.Rebuild(sideRail, DataTables.GetInt(14), DataTables.GetInt(1), DataTables.GetInt(2) <> 0)
            CurveParameterFinder.ClosestPoint(create12, PointReader.GetStart(sideRail), t1)
            CurveParameterFinder.ClosestPoint(create12, AnchorPointReader.GetEnd(sideRail), t2)
            startCircle = New Rhino.Geometry.Circle(New Rhino.Geometry.Plane(PointReader.GetStart(sideRail), NumberConverter.TangentAt(sideRail, t1)), TubeRadiusSource.GetValue(Me))
            middleCircle = New Rhino.Geometry.Circle(New Rhino.Geometry.Plane(AnchorPointReader.GetEnd(sideRail), NumberConverter.TangentAt(sideRail, t2)), TubeRadiusSource.GetValue(Me) / DataTables.GetDouble(1))
            Dim curves2x As Rhino.Geometry.Curve() = New Rhino.Geometry.Curve(DataTables.GetInt(4) - 1) {}
            curves2x(DataTables.GetInt(0)) = CircleConverter.ToNurbsCurve(startCircle)
            curves2x(DataTables.GetInt(2)) = CircleConverter.ToNurbsCurve(middleCircle)
            brepz3 = SweepBuilder.CreateSweep(create12, curves2x, DataTables.GetInt(0) <> 0, DataTables.GetDouble(16))(DataTables.GetInt(0))
            num3 = SubDVertexIndex.GetLastIndex(SubDVertexListAccess.GetVertices(RingSubDSource.GetValue(Me)))
            num4 = DataTables.GetInt(0)
            ' Each vertex is projected vertically through both tubes, along a line from Z =
            ' DataTables.GetDouble(11) to DataTables.GetDouble(12) at its original X and Y.
            While num4 <= num3
                sdvertex3 = SubDVertexFinder.Find(SubDVertexListAccess.GetVertices(RingSubDSource.GetValue(Me)), num4)
                If sdvertex3 IsNot Nothing Then
                    vertexPoint = SubDVertexPointReader.GetPoint(sdvertex3)
                    verticalLine = New Rhino.Geometry.Line(New Rhino.Geometry.Point3d(PointXReader2.GetX(vertexPoint), PointYReader2.GetY(vertexPoint), DataTables.GetDouble(11)), New Rhino.Geometry.Point3d(PointXReader2.GetX(vertexPoint), PointYReader2.GetY(vertexPoint), DataTables.GetDouble(12)))
                    Dim create14 As Rhino.Geometry.NurbsCurve = CurveConverter2.ToNurbsCurve(verticalLine)
                    curves3 = Nothing
                    CurveSplitter4.Intersect(create14, brepz2, DataTables.GetDouble(16), curves3, hitPoints)
                    ' With more than GetInt(2) hits, the vertex goes to the higher of the first
                    ' two hits. Hits at Z = 2.1 and Z = 1.4 move it to 2.1.
                    If hitPoints.Length > DataTables.GetInt(2) Then
                        SubDVertexPointSetter.SetPoint(sdvertex3, If(CoordinateZ.GetZ(hitPoints(DataTables.GetInt(0))) > CoordinateZ.GetZ(hitPoints(DataTables.GetInt(2))), hitPoints(DataTables.GetInt(0)), hitPoints(DataTables.GetInt(2))), DataTables.GetInt(0) <> 0)
                    End If
                    Dim create15 As Rhino.Geometry.NurbsCurve = CurveConverter2.ToNurbsCurve(verticalLine)
                    curves3 = Nothing
                    ' The second tube is tested with the same line from the vertex's original
                    ' position. A vertex that hits both tubes ends at the second tube's surface.
                    CurveSplitter4.Intersect(create15, brepz3, DataTables.GetDouble(16), curves3, hitPoints)
                    If hitPoints.Length > DataTables.GetInt(2) Then
                        SubDVertexPointSetter.SetPoint(sdvertex3, If(CoordinateZ.GetZ(hitPoints(DataTables.GetInt(0))) > CoordinateZ.GetZ(hitPoints(DataTables.GetInt(2))), hitPoints(DataTables.GetInt(0)), hitPoints(DataTables.GetInt(2))), DataTables.GetInt(0) <> 0)
                    End If
                End If
                num4 += DataTables.GetInt(2)
            End While
            ' Refreshes the SubD's cached data once, after all side moves.
            SubDCacheUpdater.Update(RingSubDSource.GetValue(Me), DataTables.GetInt(0) <> 0)
        End If

        ' The only return, reached by every path that does not throw. Its value, GetInt(2) <> 0,
        ' does not depend on which stages ran or on a caught splitting error.
        Return DataTables.GetInt(2) <> 0
    End Function

End Class
