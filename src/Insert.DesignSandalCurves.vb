' Builds a set of sandal design curves from the shared model and writes them into fields of this
' Insert. The model brep is meshed and patched to get an outline, and a base line plus an
' interpolated guide curve are joined and extruded into a helper brep that the outline is
' projected onto. Unless the document handle value equals string 97422, the projected outline is
' split into upper and lower halves, each halve is trimmed into start, middle and end pieces, and
' the middles are offset and closed into strap, start and end curves. Every run then sections the
' helper brep with a plane and trims that section between vertical lines dropped from the ends of
' the InstanceIdProvider curve. Fields are written through writer objects and some are read back
' by later steps, so the order of steps matters.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect

Partial Public Class Insert

    ''' <summary>
    ''' Design Sandal curves
    ''' </summary>
    Public Function DesignSandalCurves(ByVal doc As RhinoDoc) As Boolean
        ' Any exception ends the remaining steps and the function returns False. Fields already
        ' written keep their new values.
        Try
            ' Meshes the model brep and keeps only the first mesh; the mesh is both a patch input
            ' and the target of the straight-line projection near the end.
            Dim modelMesh As Mesh = MeshFactory.CreateFromBrep(BrepConverter.ToBrep(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())))(0)
            ' Rebuilds the model outline with DataTables 36 as the point count and degree 3 before
            ' it bounds the patches.
            Dim outlineCurve As NurbsCurve = CurveOffsetter.Rebuild(OutlineCurveReader.GetCurve(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())), DataTables.GetInt(36), 3, False)
            Dim openPatch As Brep = BrepBuilder.CreatePatch(New GeometryBase() {modelMesh, outlineCurve}, Nothing, DataTables.GetInt(15), DataTables.GetInt(15), False, True, DataTables.GetDouble(53), DataTables.GetDouble(21), DataTables.GetDouble(21), New Boolean(3) {}, DataTables.GetDouble(16))
            ' Built like the patch above except that its fifth argument is True. Only this patch's
            ' first edge is used further on.
            Dim trimmedPatch As Brep = BrepBuilder.CreatePatch(New GeometryBase() {modelMesh, outlineCurve}, Nothing, DataTables.GetInt(15), DataTables.GetInt(15), True, True, DataTables.GetDouble(53), DataTables.GetDouble(21), DataTables.GetDouble(21), New Boolean(3) {}, DataTables.GetDouble(16))
            ' Replaces the rebuilt outline with the first edge of the patch, so the projection
            ' onto the extruded brep uses that edge.
            outlineCurve = CurveConverter4.ToNurbsCurve(EdgeListAccess.GetItem(BrepEdgeAccess.GetEdges(trimmedPatch), 0))

            ' Both ends sit at Z = -(insert height + model thickness). For example, a height of 20
            ' and a thickness of 3 gives Z = -23. X runs from DataTables 51 to the X of the
            ' reference curve start, and Y is DataTables 13 at both ends.
            Dim tempLine As New Line(DataTables.GetDouble(51), DataTables.GetDouble(13), -InsertHeightReader.GetValue(Me) - ModelThicknessReader.GetThickness(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())),
                                     PointXReader2.GetX(PointReader.GetStartPoint(ReferenceCurveReader.GetCurve(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())))), DataTables.GetDouble(13),
                                     -InsertHeightReader.GetValue(Me) - ModelThicknessReader.GetThickness(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())))
            Dim baseLineCurve As NurbsCurve = CurveConverter2.ToNurbsCurve(tempLine)

            ' Takes the first face of the model brep as the surface that supplies the normal.
            Dim modelSurface As Surface = FaceExtractor.GetItem(BrepAccess.GetFaces(BrepConverter.ToBrep(SingletonHolder457.GetModel(SingletonHolder455.GetInstance()))), 0)
            Dim uParam As Double
            Dim vParam As Double
            ' Finds the u,v of the surface point closest to the guide curve end, so the normal
            ' below is taken there.
            SurfaceClosestPointSetter.ClosestPoint(modelSurface, AnchorPointReader.GetEndPoint(GuideCurveReader.GetCurve(SingletonHolder457.GetModel(SingletonHolder455.GetInstance()))), uParam, vParam)
            Dim normal As Vector3d = VectorOps.NormalAt(modelSurface, uParam, vParam)
            ' VectorNormalizer.Apply runs only when the angle between the normal and the
            ' NullVectorSource vector exceeds DataTables 13.
            If VectorAngleCalculator.Calculate(normal, NullVectorSource.GetVector()) > DataTables.GetDouble(13) Then VectorNormalizer.Apply(normal)
            ' Keeps the normal's components from classifiers A and C in the X and Z slots and puts
            ' DataTables 13 in Y.
            Dim direction As New Vector3d(VectorAxisClassifierA.GetComponent(normal), DataTables.GetDouble(13), VectorAxisClassifierC.GetComponent(normal))
            Dim directionCopy As New Vector3d(direction)
            ' Scales the direction by model thickness plus insert width. For example, 3 + 10 gives
            ' a factor of 13.
            Dim offsetVector As Vector3d = VectorScaler3.Scale(ModelThicknessReader.GetThickness(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())) + InsertWidthReader.GetValue(Me), directionCopy)
            Dim offsetPoint As Point3d = MidpointCalculator.Calculate(AnchorPointReader.GetEndPoint(GuideCurveReader.GetCurve(SingletonHolder457.GetModel(SingletonHolder455.GetInstance()))), offsetVector)

            ' Interpolates a degree-3 curve with chord knots from the base line end to the offset
            ' point. It passes the DefaultPlaneFactory vector and an empty Vector3d as the two
            ' tangent arguments.
            Dim guideCurve As Curve = CurveInterpolator.Interpolate(New Point3d() {AnchorPointReader.GetEndPoint(baseLineCurve), offsetPoint}, 3, CurveKnotStyle.Chord, DefaultPlaneFactory.GetVector(), New Vector3d())
            ' Lengthens the guide curve at its end by DataTables 38 as a straight extension.
            guideCurve = CurveExtender.Extend(guideCurve, CurveEnd.End, DataTables.GetDouble(38), CurveExtensionStyle.Line)
            ' Joins the base line and the guide into one curve and keeps the first join result.
            Dim joinedCurve As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.Join(New Curve() {baseLineCurve, guideCurve})(0))
            ' Extrudes the joined curve along (DataTables 13, 20, 13) into the helper brep, which
            ' later receives the projection and the section.
            Dim extrudedBrep As Brep = BrepSelector2.FromSurface(SurfaceExtruder.Extrude(joinedCurve, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(20), DataTables.GetDouble(13))))
            BrepMover.Translate(extrudedBrep, DataTables.GetDouble(13), DataTables.GetDouble(65), DataTables.GetDouble(13))
            ' Projects the outline edge onto the helper brep along a direction whose Z is
            ' DataTables 27, using DataTables 16 as tolerance. Only the first projected curve is
            ' used.
            Dim projectedCurve As Curve = CurveBrepProjector.Project(outlineCurve, extrudedBrep, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(27)), DataTables.GetDouble(16))(0)

            ' The strap section runs only when the handle value differs from string 97422.
            ' Otherwise this call writes none of the offset, strap, start or end curves.
            If DocumentHandleProvider.GetValue(Me) <> StringTable.GetString(97422) Then
                ' Intersections 0 and 1 with the CurveOptionFactory plane are used below. With
                ' fewer than two, indexing throws and the function returns False.
                Dim intersections As CurveIntersections = CurvePlaneIntersector.Intersect(projectedCurve, CurveOptionFactory.GetPlane(), DataTables.GetDouble(16))
                Dim startParam As Double
                Dim splitParam As Double
                Dim limitParam As Double
                Dim endParam As Double
                CurveParameterFinder.ClosestPoint(projectedCurve, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(intersections, 0)), startParam)
                CurveParameterFinder.ClosestPoint(projectedCurve, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(intersections, 1)), splitParam)
                ' Called with startParam before the split, so the split acts on the curve as this
                ' call leaves it.
                ParameterSetter.SetParameter(projectedCurve, startParam)
                Dim splitCurves As Curve() = CurveSplitter2.Split(projectedCurve, New Double() {startParam, splitParam})

                Dim upperCurve As NurbsCurve
                Dim lowerCurve As NurbsCurve
                ' Calls the piece with the smaller bounding-box minimum Y the lower piece. For
                ' example, minimum Y values of -40 and 10 make piece 0 lower.
                If PointYReader2.GetY(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(splitCurves(0), False))) < PointYReader2.GetY(BoundingBoxMin.GetMin(BoundingBoxFactory.GetBoundingBox(splitCurves(1), False))) Then
                    lowerCurve = CType(splitCurves(0), NurbsCurve)
                    upperCurve = CType(splitCurves(1), NurbsCurve)
                Else
                    lowerCurve = CType(splitCurves(1), NurbsCurve)
                    upperCurve = CType(splitCurves(0), NurbsCurve)
                End If
                ' CurveDisposer.Apply runs on a piece whose start X is greater than its end X. The
                ' start and end parameters are read again afterwards, so they come from the curve
                ' as left by that call.
                If PointXReader2.GetX(PointReader.GetStartPoint(upperCurve)) > PointXReader2.GetX(AnchorPointReader.GetEndPoint(upperCurve)) Then CurveDisposer.Apply(upperCurve)
                If PointXReader2.GetX(PointReader.GetStartPoint(lowerCurve)) > PointXReader2.GetX(AnchorPointReader.GetEndPoint(lowerCurve)) Then CurveDisposer.Apply(lowerCurve)

                'Upper side
                Dim firstPlaneX As Double = PointXReader2.GetX(AnchorPointReader.GetEndPoint(CenterCurveReader.GetCurve(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())))) + FirstPlaneOffsetReader.GetValue(Me)
                ' The cut plane passes through X = center curve end X + first plane offset, and
                ' its normal is the DefaultPlaneFactory vector.
                Dim cutPlane As New Plane(New Point3d(firstPlaneX, DataTables.GetDouble(13), DataTables.GetDouble(13)), DefaultPlaneFactory.GetVector())
                CurveParameterFinder.ClosestPoint(upperCurve, PointReader.GetStartPoint(upperCurve), startParam)
                CurveParameterFinder.ClosestPoint(upperCurve, AnchorPointReader.GetEndPoint(upperCurve), endParam)
                ' splitParam is the upper-curve parameter nearest the first crossing of the cut
                ' plane.
                CurveParameterFinder.ClosestPoint(upperCurve, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(upperCurve, cutPlane, DataTables.GetDouble(16)), 0)), splitParam)
                Dim firstLimitX As Double
                ' The limit X is the reference curve end X shifted by the ScaleCalculator result
                ' times DataTables 15. It is added for string 97188 and subtracted for 97168. For
                ' example, an end X of 100 and a product of 8 give 108 or 92.
                If DocumentHandleProvider.GetValue(Me) = StringTable.GetString(97188) Then
                    firstLimitX = PointXReader2.GetX(AnchorPointReader.GetEndPoint(ReferenceCurveReader.GetCurve(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())))) + ScaleCalculator.Calculate(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * DataTables.GetDouble(15)
                ElseIf DocumentHandleProvider.GetValue(Me) = StringTable.GetString(97168) Then
                    firstLimitX = PointXReader2.GetX(AnchorPointReader.GetEndPoint(ReferenceCurveReader.GetCurve(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())))) - ScaleCalculator.Calculate(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * DataTables.GetDouble(15)
                End If
                Dim limitPlane As New Plane(New Point3d(firstLimitX, DataTables.GetDouble(13), DataTables.GetDouble(13)), DefaultPlaneFactory.GetVector())
                CurveParameterFinder.ClosestPoint(upperCurve, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(upperCurve, limitPlane, DataTables.GetDouble(16)), 0)), limitParam)
                ' The three trims share splitParam and limitParam, so each piece starts at the
                ' parameter where the previous one ends.
                Dim upperStart As Curve = CurveTrimmer.Trim(upperCurve, startParam, splitParam)
                Dim upperMiddle As Curve = CurveTrimmer.Trim(upperCurve, splitParam, limitParam)
                Dim upperEnd As Curve = CurveTrimmer.Trim(upperCurve, limitParam, endParam)
                ' A first length other than DataTables 13 moves the limit. The middle and end
                ' pieces are recut, while the start piece is kept as it is.
                If Not FirstLengthReader.GetValue(Me) = DataTables.GetDouble(13) Then
                    ' The new limit is the curve parameter nearest the point CurveParameterPoint
                    ' returns for first length plus start-piece length. For example, 50 + 30 = 80.
                    CurveParameterFinder.ClosestPoint(upperCurve, CurveParameterPoint.GetPoint(upperCurve, FirstLengthReader.GetValue(Me) + CurveLengthCalculator.GetLength(upperStart)), limitParam)
                    upperMiddle = CurveTrimmer.Trim(upperCurve, splitParam, limitParam)
                    upperEnd = CurveTrimmer.Trim(upperCurve, limitParam, endParam)
                End If

                'Lower side
                Dim secondPlaneX As Double = PointXReader2.GetX(PointReader.GetStartPoint(CenterCurveReader.GetCurve(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())))) + SecondPlaneOffsetReader.GetValue(Me)
                ' Built like the upper cut, but it uses the center curve start X plus the second
                ' plane offset.
                cutPlane = New Plane(New Point3d(secondPlaneX, DataTables.GetDouble(13), DataTables.GetDouble(13)), DefaultPlaneFactory.GetVector())
                CurveParameterFinder.ClosestPoint(lowerCurve, PointReader.GetStartPoint(lowerCurve), startParam)
                CurveParameterFinder.ClosestPoint(lowerCurve, AnchorPointReader.GetEndPoint(lowerCurve), endParam)
                CurveParameterFinder.ClosestPoint(lowerCurve, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(lowerCurve, cutPlane, DataTables.GetDouble(16)), 0)), splitParam)
                Dim secondLimitX As Double
                ' Shifts the second reference curve end X the same way as the upper limit, with
                ' the same string choice and the same ScaleCalculator product.
                If DocumentHandleProvider.GetValue(Me) = StringTable.GetString(97188) Then
                    secondLimitX = PointXReader2.GetX(AnchorPointReader.GetEndPoint(SecondReferenceCurveReader.GetCurve(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())))) + ScaleCalculator.Calculate(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * DataTables.GetDouble(15)
                ElseIf DocumentHandleProvider.GetValue(Me) = StringTable.GetString(97168) Then
                    secondLimitX = PointXReader2.GetX(AnchorPointReader.GetEndPoint(SecondReferenceCurveReader.GetCurve(SingletonHolder457.GetModel(SingletonHolder455.GetInstance())))) - ScaleCalculator.Calculate(SingletonHolder479.GetValue(SingletonHolder455.GetInstance())) * DataTables.GetDouble(15)
                End If
                limitPlane = New Plane(New Point3d(secondLimitX, DataTables.GetDouble(13), DataTables.GetDouble(13)), DefaultPlaneFactory.GetVector())
                CurveParameterFinder.ClosestPoint(lowerCurve, IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurvePlaneIntersector.Intersect(lowerCurve, limitPlane, DataTables.GetDouble(16)), 0)), limitParam)
                Dim lowerStart As Curve = CurveTrimmer.Trim(lowerCurve, startParam, splitParam)
                Dim lowerMiddle As Curve = CurveTrimmer.Trim(lowerCurve, splitParam, limitParam)
                Dim lowerEnd As Curve = CurveTrimmer.Trim(lowerCurve, limitParam, endParam)
                ' Recuts the lower middle and end pieces from the second length, in the same way
                ' as the upper side.
                If Not SecondLengthReader.GetValue(Me) = DataTables.GetDouble(13) Then
                    CurveParameterFinder.ClosestPoint(lowerCurve, CurveParameterPoint.GetPoint(lowerCurve, SecondLengthReader.GetValue(Me) + CurveLengthCalculator.GetLength(lowerStart)), limitParam)
                    lowerMiddle = CurveTrimmer.Trim(lowerCurve, splitParam, limitParam)
                    lowerEnd = CurveTrimmer.Trim(lowerCurve, limitParam, endParam)
                End If

                'Offset the middle parts and close them
                FirstOffsetCurveWriter.SetValue(Me, CType(CurveOffsetHelper.Offset(upperMiddle, PlaneFactory2.GetPlane(), OffsetDistanceReader.GetValue(Me), DataTables.GetDouble(16), CurveOffsetCornerStyle.Round)(0), NurbsCurve))
                ' The two connectors join the offset's ends to the ends of the original middle
                ' piece. Together with the start and end pieces they close a loop around the gap
                ' the middle piece leaves.
                tempLine = New Line(PointReader.GetStartPoint(FirstOffsetCurveReader.GetValue(Me)), PointReader.GetStartPoint(upperMiddle))
                Dim startConnector As NurbsCurve = CurveConverter2.ToNurbsCurve(tempLine)
                tempLine = New Line(AnchorPointReader.GetEndPoint(FirstOffsetCurveReader.GetValue(Me)), AnchorPointReader.GetEndPoint(upperMiddle))
                Dim endConnector As NurbsCurve = CurveConverter2.ToNurbsCurve(tempLine)
                ' Joins start, offset, end and both connectors with tolerance DataTables 16 and
                ' keeps the first joined curve.
                Dim upperLoop As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(New Curve() {upperStart, FirstOffsetCurveReader.GetValue(Me), upperEnd, startConnector, endConnector}, DataTables.GetDouble(16))(0))

                ' Uses the negated offset distance, so the lower middle is offset by the same
                ' amount with the opposite sign.
                SecondOffsetCurveWriter.SetValue(Me, CType(CurveOffsetHelper.Offset(lowerMiddle, PlaneFactory2.GetPlane(), -OffsetDistanceReader.GetValue(Me), DataTables.GetDouble(16), CurveOffsetCornerStyle.Round)(0), NurbsCurve))
                tempLine = New Line(PointReader.GetStartPoint(SecondOffsetCurveReader.GetValue(Me)), PointReader.GetStartPoint(lowerMiddle))
                startConnector = CurveConverter2.ToNurbsCurve(tempLine)
                tempLine = New Line(AnchorPointReader.GetEndPoint(SecondOffsetCurveReader.GetValue(Me)), AnchorPointReader.GetEndPoint(lowerMiddle))
                endConnector = CurveConverter2.ToNurbsCurve(tempLine)
                Dim lowerLoop As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(New Curve() {lowerStart, SecondOffsetCurveReader.GetValue(Me), lowerEnd, startConnector, endConnector}, DataTables.GetDouble(16))(0))

                ' The strap joins both loops, the start curve joins both start pieces, and the end
                ' curve joins both end pieces. Each keeps the first join result.
                StrapCurveWriter.SetValue(Me, CurveConverter4.ToNurbsCurve(CurveArrayJoiner.Join(New Curve() {upperLoop, lowerLoop})(0)))
                StartCurveWriter.SetValue(Me, CurveConverter4.ToNurbsCurve(CurveArrayJoiner.Join(New Curve() {upperStart, lowerStart})(0)))
                EndCurveWriter.SetValue(Me, CurveConverter4.ToNurbsCurve(CurveArrayJoiner.Join(New Curve() {upperEnd, lowerEnd})(0)))
            End If

            ' The line runs along X from DataTables 43 to DataTables 12, with Y and Z both
            ' DataTables 13.
            tempLine = New Line(DataTables.GetDouble(43), DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(12), DataTables.GetDouble(13), DataTables.GetDouble(13))
            Dim straightCurve As NurbsCurve = CurveConverter2.ToNurbsCurve(tempLine)
            ProjectedCurveWriter.SetValue(Me, CurveConverter4.ToNurbsCurve(CurveMeshProjector.Project(straightCurve, modelMesh, NullVectorSource.GetVector(), DataTables.GetDouble(16))(0)))
            ' Writes ProjectedCurveWriter again, so the value from this projection onto the
            ' CurveOptionFactory plane is the one that remains.
            ProjectedCurveWriter.SetValue(Me, CurveConverter4.ToNurbsCurve(CurveFactory.Project(InstanceIdProvider.GetValue(Me), CurveOptionFactory.GetPlane())))
            ' When the tangent angle to the DefaultPlaneFactory vector is below DataTables 13,
            ' CurveDisposer.Apply runs on the InstanceIdProvider curve. Its start and end are read
            ' only after this call.
            If VectorAngleCalculator.Calculate(CurveTangentProvider.GetTangent(InstanceIdProvider.GetValue(Me)), DefaultPlaneFactory.GetVector()) < DataTables.GetDouble(13) Then CurveDisposer.Apply(InstanceIdProvider.GetValue(Me))

            Dim sectionCurves As Curve() = Nothing
            Dim sectionPoints As Point3d() = Nothing
            ' Sections the helper brep with the CurveOptionFactory plane. The section curves and
            ' points come back through the two ByRef arrays, and only the first curve is used.
            BrepCurveIntersector.Intersect(extrudedBrep, CurveOptionFactory.GetPlane(), DataTables.GetDouble(16), sectionCurves, sectionPoints)
            Dim sectionCurve As NurbsCurve = CurveConverter4.ToNurbsCurve(sectionCurves(0))
            ' Same tangent test and call as for the instance curve, applied to the section so that
            ' both are compared after the same check.
            If VectorAngleCalculator.Calculate(CurveTangentProvider.GetTangent(sectionCurve), DefaultPlaneFactory.GetVector()) < DataTables.GetDouble(13) Then CurveDisposer.Apply(sectionCurve)

            ' Drops a line from the instance curve start by DataTables 0 in Z, with Y set to
            ' DataTables 13.
            Dim startVertical As New Line(PointReader.GetStartPoint(InstanceIdProvider.GetValue(Me)),
                                          New Point3d(PointXReader2.GetX(PointReader.GetStartPoint(InstanceIdProvider.GetValue(Me))), DataTables.GetDouble(13),
                                                      CoordinateZ.GetZ(PointReader.GetStartPoint(InstanceIdProvider.GetValue(Me))) - DataTables.GetDouble(0)))
            ' Takes the first crossing of the section and the dropped line. With no crossing,
            ' indexing throws and the function returns False.
            Dim startHit As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(sectionCurve, CurveConverter2.ToNurbsCurve(startVertical), DataTables.GetDouble(16), DataTables.GetDouble(16)), 0))
            Dim startSectionParam As Double
            CurveParameterFinder.ClosestPoint(sectionCurve, startHit, startSectionParam)

            Dim endVertical As New Line(AnchorPointReader.GetEndPoint(InstanceIdProvider.GetValue(Me)),
                                        New Point3d(PointXReader2.GetX(AnchorPointReader.GetEndPoint(InstanceIdProvider.GetValue(Me))), DataTables.GetDouble(13),
                                                    CoordinateZ.GetZ(AnchorPointReader.GetEndPoint(InstanceIdProvider.GetValue(Me))) - DataTables.GetDouble(0)))
            Dim endHit As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(sectionCurve, CurveConverter2.ToNurbsCurve(endVertical), DataTables.GetDouble(16), DataTables.GetDouble(16)), 0))
            Dim endSectionParam As Double
            CurveParameterFinder.ClosestPoint(sectionCurve, endHit, endSectionParam)

            ' Keeps only the stretch of the section between the parameters below the instance
            ' curve's start and end.
            TrimmedCurveWriter.SetValue(Me, CurveConverter4.ToNurbsCurve(CurveTrimmer.Trim(sectionCurve, startSectionParam, endSectionParam)))
            ' The start and end lines join the AnnotationIdProvider curve ends to the matching
            ' InstanceIdProvider curve ends.
            tempLine = New Line(PointReader.GetStartPoint(AnnotationIdProvider.GetValue(Me)), PointReader.GetStartPoint(InstanceIdProvider.GetValue(Me)))
            StartLineWriter.SetValue(Me, CurveConverter2.ToNurbsCurve(tempLine))
            tempLine = New Line(AnchorPointReader.GetEndPoint(AnnotationIdProvider.GetValue(Me)), AnchorPointReader.GetEndPoint(InstanceIdProvider.GetValue(Me)))
            EndLineWriter.SetValue(Me, CurveConverter2.ToNurbsCurve(tempLine))
        Catch ex As Exception
            Return False
        End Try

        ' This is reached only when every step ran, so the result is True.
        Return True

    End Function

End Class
