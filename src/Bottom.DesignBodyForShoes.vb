' Builds the bottom body of a shoe around the current last and stores every result on this Bottom
' through writer helpers, reading them back through matching reader helpers. It first makes an
' extended, offset shell from the last's bounding form and cuts it with a reference brep to get
' the bottommost curve. It then builds a support surface from a heel profile and intersects an
' extruded toe line with the swing brep to get the top curve. Next it offsets one of several SubD
' sources of the last by the thickness and can snap its vertices onto the swing brep and the top
' curve. Finally it splits the support surface by the top curve and cuts eight section curves, so
' the stored top curve and section 6 must exist before the last checks run.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports Rhino.Collections
Partial Public Class Bottom


#Region "DESIGN REGION FOR SHOES"

    ''' <summary>
    ''' Runs the whole bottom build for one call and keeps no state of its own between calls. The
    ''' only explicit False return is the SubD check on the last; every other path reaches the final
    ''' return. Many steps take a fixed element of arrays returned by intersections, joins, splits,
    ''' pulls and projections, so the last and the swing brep must meet as this code expects for the
    ''' run to finish.
    ''' </summary>
    Public Function DesignBodyForShoes(ByVal doc As RhinoDoc) As Boolean
        ' The flag on this instance is written before any check runs, so it stays set even when
        ' the method returns early.
        BottomFlagWriter.SetFlag(Me, NumericConstants.GetInt(2) <> 0)
        ' Assigned only at the very end, so it carries no partial result.
        Dim success As Boolean

        ' All four lookups pass the same reference from SingletonHolder455, so bottom, last,
        ' insert and settings come from one context. currentBottom is used only for the IsSubD
        ' test further down; every result is written to Me.
        Dim currentBottom As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetReference())
        Dim currentLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetReference())
        Dim currentInsert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetReference())
        Dim docSettings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetReference())
        ' Shared by both closest-point queries below; each query overwrites the pair before the
        ' normal is sampled.
        Dim paramU, paramV As Double

        '********************************************************************************
        'ERROR CHECKING
        '********************************************************************************
        If If(SubDEnabledCheck.IsEnabled(currentLast), 1, 0) = NumericConstants.GetInt(0) Then
            ' The last must pass the SubD check before any geometry is built; two string-table
            ' entries supply the message text and title.
            SingletonHolder478.ShowMessage(StringTable.GetString(81279), CType(NumericConstants.GetInt(0), MsgBoxStyle), StringTable.GetString(81076))
            Return False
        End If

        ' lastBrep is replaced several times in this method: once here, once after the rebuild,
        ' and again in the adjust stage, so each later use sees the most recent assignment.
        Dim lastBrep As Brep
        Dim referenceBrep As Brep
        ' HasForme picks the source box: one branch wraps the forme from FormeBoxReader, the other
        ' the heel-breast box. Inside each branch CurveClassifier picks one of two reference
        ' readers, so the reference brep comes from one of four readers.
        If If(LastFormeReader.HasForme(currentLast), 1, 0) = NumericConstants.GetInt(0) Then
            lastBrep = ConvexBrepBuilder.Create(FormeBoxReader.GetForme(currentLast))
            If If(CurveClassifier.Check(currentLast), 1, 0) = NumericConstants.GetInt(0) Then
                referenceBrep = LastBrepReaderA.GetBrep(currentLast)
            Else
                referenceBrep = LastBrepReaderB.GetBrep(currentLast)
            End If
        Else
            lastBrep = ConvexBrepBuilder.Create(HeelBreastBoxBuilder.CreateBox(currentLast))
            If If(CurveClassifier.Check(currentLast), 1, 0) = NumericConstants.GetInt(0) Then
                referenceBrep = LastBrepReaderC.GetBrep(currentLast)
            Else
                referenceBrep = LastBrepReaderD.GetBrep(currentLast)
            End If
        End If

        ' The surface is extended on four iso sides by the same distance, so the later offset and
        ' the cut against the reference brep reach past the original edges. The offset surface
        ' below gets the same four extensions.
        Dim Cyl As Surface = FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0))
        Cyl = IsoCurveFactory.Extend(Cyl, CType(NumericConstants.GetInt(1), IsoStatus), NumericConstants.GetDouble(61), NumericConstants.GetInt(2) <> 0)
        Cyl = IsoCurveFactory.Extend(Cyl, CType(NumericConstants.GetInt(6), IsoStatus), NumericConstants.GetDouble(61), NumericConstants.GetInt(2) <> 0)
        Cyl = IsoCurveFactory.Extend(Cyl, CType(NumericConstants.GetInt(7), IsoStatus), NumericConstants.GetDouble(61), NumericConstants.GetInt(2) <> 0)
        Cyl = IsoCurveFactory.Extend(Cyl, CType(NumericConstants.GetInt(5), IsoStatus), NumericConstants.GetDouble(61), NumericConstants.GetInt(2) <> 0)

        ' When the stored body-flip value matches the compared constant it is replaced and written
        ' back into the shared last, so later calls and the rebuild below read the replaced value.
        If BodyFlipReader.GetBodyFlip(currentLast) = NumericConstants.GetInt(0) Then
            BodyFlipWriter.SetBodyFlip(currentLast, NumericConstants.GetInt(18))
        End If

        ' A trial rebuild uses the body-flip value and a derived count (the flip value divided by
        ' a constant, evaluated by SingletonHolder465 and truncated by Fix) as its last two
        ' arguments. If the trial's surface is valid, lastBrep is rebuilt with those two counts in
        ' swapped order; otherwise the trial brep is passed through ConvexBrepBuilder. Example:
        ' flip 40 with a derived count of 8 gives a trial of (40, 8) and, when valid, a final
        ' rebuild of (8, 40).
        Dim rebuiltBrep As Brep = BrepSelector2.ToBrep(SurfaceRebuilder.Rebuild(Cyl, NumericConstants.GetInt(1), NumericConstants.GetInt(1), BodyFlipReader.GetBodyFlip(currentLast), CInt(Fix(SingletonHolder465.Evaluate(BodyFlipReader.GetBodyFlip(currentLast) / NumericConstants.GetDouble(58))))))
        If SurfaceValidator.IsValid(FaceExtractor.GetItem(BrepAccess.GetSurfaces(rebuiltBrep), NumericConstants.GetInt(0))) Then
            lastBrep = BrepSelector2.ToBrep(SurfaceRebuilder.Rebuild(Cyl, NumericConstants.GetInt(1), NumericConstants.GetInt(1), CInt(Fix(SingletonHolder465.Evaluate(BodyFlipReader.GetBodyFlip(currentLast) / NumericConstants.GetDouble(58)))), BodyFlipReader.GetBodyFlip(currentLast)))
        Else
            lastBrep = ConvexBrepBuilder.Create(rebuiltBrep)
        End If

        ' The origin's closest point on the rebuilt face supplies (paramU, paramV), and the normal
        ' there decides the offset side. When its Z is below the threshold the outer thickness is
        ' negated, so the side depends on which way the face points and not on how it is
        ' parameterized.
        SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)), OriginProvider.Origin(), paramU, paramV)
        Dim offsetSurface As Surface
        If VectorAxisClassifierC.GetZ(VectorOps.NormalAt(FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)), paramU, paramV)) < NumericConstants.GetDouble(13) Then
            offsetSurface = CurveOffsetter2.Offset(FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)), -OuterThicknessReader.Read(Me), NumericConstants.GetDouble(16))
        Else
            offsetSurface = CurveOffsetter2.Offset(FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)), OuterThicknessReader.Read(Me), NumericConstants.GetDouble(16))
        End If

        ' The same four-side extension as the source surface, so the cut below reaches past the
        ' offset surface's edges.
        offsetSurface = IsoCurveFactory.Extend(offsetSurface, CType(NumericConstants.GetInt(1), IsoStatus), NumericConstants.GetDouble(61), NumericConstants.GetInt(2) <> 0)
        offsetSurface = IsoCurveFactory.Extend(offsetSurface, CType(NumericConstants.GetInt(6), IsoStatus), NumericConstants.GetDouble(61), NumericConstants.GetInt(2) <> 0)
        offsetSurface = IsoCurveFactory.Extend(offsetSurface, CType(NumericConstants.GetInt(7), IsoStatus), NumericConstants.GetDouble(61), NumericConstants.GetInt(2) <> 0)
        offsetSurface = IsoCurveFactory.Extend(offsetSurface, CType(NumericConstants.GetInt(5), IsoStatus), NumericConstants.GetDouble(61), NumericConstants.GetInt(2) <> 0)

        ' This array is the output buffer for every intersection in the method; each later call
        ' overwrites it, so a value must be read before the next intersection runs.
        Dim intersectionCurves As Curve() = Nothing
        ' The pieces where the reference brep meets the offset surface give the raw bottom
        ' outline.
        BrepSurfaceIntersector.Intersect(referenceBrep, offsetSurface, NumericConstants.GetDouble(16), intersectionCurves, Nothing)

        ' The pieces are joined and one joined curve is kept. The topmost curve later gets the
        ' same CurveOffsetter.Apply arguments.
        Dim joinedCurve As Curve = CurveArrayJoiner.Join(intersectionCurves)(NumericConstants.GetInt(0))
        joinedCurve = CurveOffsetter.Apply(joinedCurve, NumericConstants.GetInt(3), NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0)

        ' The outline is offset along the offset surface by +Thickness and by -Thickness, and one
        ' curve is kept from each result.
        Dim upCurves As Curve() = CurveOnSurfaceOffsetter.Offset(joinedCurve, offsetSurface, ThicknessReader.Read(Me), NumericConstants.GetDouble(16))
        Dim offsetUP As Curve = CurveArrayFactory.Create(upCurves, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))
        Dim downCurves As Curve() = CurveOnSurfaceOffsetter.Offset(joinedCurve, offsetSurface, -ThicknessReader.Read(Me), NumericConstants.GetDouble(16))
        Dim offsetDOWN As Curve = CurveArrayFactory.Create(downCurves, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))

        ' The offset whose bounding-box corner has the larger X becomes the bottommost curve.
        ' Example: corner X 12.5 for the up offset against 9.5 for the down offset stores
        ' offsetUP. The CType cast needs the chosen curve to be a NurbsCurve at runtime.
        If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(offsetUP, NumericConstants.GetInt(2) <> 0))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(offsetDOWN, NumericConstants.GetInt(2) <> 0))) Then
            BottommostCurveWriter.Set(Me, CType(offsetUP, NurbsCurve))
        Else
            BottommostCurveWriter.Set(Me, CType(offsetDOWN, NurbsCurve))
        End If

        Dim NewBrep As Brep = BrepSelector2.ToBrep(offsetSurface)
        Dim OffsetBottom(NumericConstants.GetInt(2) - 1) As Curve
        OffsetBottom(NumericConstants.GetInt(0)) = BottommostCurveReader.Get(Me)
        ' The offset surface is split by the stored bottommost curve; the array size comes from a
        ' constant and only one slot is filled.
        Dim OffBrep As Brep() = BrepSplitter.Split(NewBrep, OffsetBottom, NumericConstants.GetDouble(16))

        Dim OffsetLateral As Brep
        ' Of the two compared pieces, the one whose bounding-box corner has the smaller X is kept.
        ' Example: corner X 30 against 18 keeps the piece at 18.
        If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(OffBrep(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(OffBrep(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
            OffsetLateral = OffBrep(NumericConstants.GetInt(2))
        Else
            OffsetLateral = OffBrep(NumericConstants.GetInt(0))
        End If

        ' This point takes the X of the start of the curve from CurveOwnerLookup, moved back by
        ' Thickness, a constant Y, and Z at minus the depth. The next point shares that Y and Z
        ' but takes its X from LastPointReader, so the two span a straight run at one height.
        Dim pt_Tmin_pt As New Point3d(PointXReader2.GetX(PointReader.GetStart(CurveOwnerLookup.GetCurve(currentLast))) - ThicknessReader.Read(Me), NumericConstants.GetDouble(13), -DepthReader.Read(Me))
        Dim pt_BARmin_pt As New Point3d(PointXReader2.GetX(LastPointReader.GetPoint(currentLast)), NumericConstants.GetDouble(13), -DepthReader.Read(Me))

        ' The tangent keeps only its X and Z, with Y replaced by a constant, and is then unitized,
        ' so scaling by Thickness gives a step exactly Thickness long.
        Dim VT As New Vector3d(VectorAxisClassifierA.GetX(TangentReader.GetTangent(CurveSourceFinder.Find(currentLast))), NumericConstants.GetDouble(13), VectorAxisClassifierC.GetZ(TangentReader.GetTangent(CurveSourceFinder.Find(currentLast))))
        VectorZeroTest.Unitize(VT)
        Dim VT1 As Vector3d = VectorScaler3.Scale(ThicknessReader.Read(Me), VT)
        ' Tmin_pt is the start of the curve from LastCurveReader moved along that unit tangent by
        ' Thickness. This is a different reader from the one used for pt_Tmin_pt above.
        Dim Tmin_pt As New Point3d(VectorAdder.Add(VectorFromPointFactory.Create(PointReader.GetStart(LastCurveReader.GetCurve(currentLast))), VT1))
        Dim Vz As New Vector3d(VT)
        VectorMath.Rotate(Vz, NumericConstants.GetDouble(48), UnitVectorProvider.GetUnit())
        Vz = New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(27))
        ' Vz is reassigned to a fixed vector just above, so BARmin_pt is Tmin_pt displaced along
        ' that fixed vector scaled by the heel offset.
        Dim VT2 As Vector3d = VectorScaler3.Scale(HeelOffsetReader.Read(Me), Vz)
        Dim BARmin_pt As New Point3d(VectorAdder.Add(VectorFromPointFactory.Create(Tmin_pt), VT2))

        ' A straight segment between the two depth-level points forms the first part of the heel
        ' profile.
        Dim crv As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(pt_Tmin_pt, pt_BARmin_pt))
        Dim c As NurbsCurve

        c = InnerCurveBuilder.Build(pt_BARmin_pt, BARmin_pt, DefaultPlaneFactory.Create(), New Vector3d(VectorAxisClassifierA.GetX(TangentReader.GetTangent(CurveSourceFinder.Find(currentLast))), NumericConstants.GetDouble(13), VectorAxisClassifierC.GetZ(TangentReader.GetTangent(CurveSourceFinder.Find(currentLast)))), NumericConstants.GetDouble(61), NumericConstants.GetDouble(38))
        ' Holder114.Build makes the curve from pt_BARmin_pt to BARmin_pt on the default plane;
        ' this value of c is the one joined with the straight segment.
        c = Holder114.Build(pt_BARmin_pt, BARmin_pt, DefaultPlaneFactory.Create(), NumericConstants.GetDouble(62))

        ' The array size comes from a constant; two slots hold the segment and the curve, and Join
        ' merges them into one profile.
        Dim crvs(NumericConstants.GetInt(4) - 1) As Curve
        crvs(NumericConstants.GetInt(0)) = crv
        crvs(NumericConstants.GetInt(2)) = c

        Dim extendedCurve As Curve = CurveArrayJoiner.Join(crvs)(NumericConstants.GetInt(0))
        ' The joined profile is extended at one end by the last's size times a constant, so the
        ' extruded surface spans past the last.
        extendedCurve = CurveExtender.Extend(extendedCurve, CType(NumericConstants.GetInt(1), CurveEnd), LastSizeReader.GetSize(currentLast) * NumericConstants.GetDouble(2), CType(NumericConstants.GetInt(4), CurveExtensionStyle))

        Dim Srf2 As Surface
        ' The profile is extruded along a vector whose only non-constant-pattern part is Y;
        ' SurfaceSetter.Apply then applies a second vector to the result. The rebuild uses fixed
        ' point counts, and crv2, despite its name, is a NurbsSurface.
        Srf2 = SurfaceExtruder.Extrude(extendedCurve, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(65), NumericConstants.GetDouble(13)))
        SurfaceSetter.Apply(Srf2, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(756), NumericConstants.GetDouble(13)))
        Dim crv2 As NurbsSurface = SurfaceRebuilder.Rebuild(Srf2, NumericConstants.GetInt(1), NumericConstants.GetInt(1), NumericConstants.GetInt(19), NumericConstants.GetInt(19))

        ' The support brep is stored here; the same surface is split by the top curve later to
        ' give the base for the sections.
        SupportBrepWriter.Set(Me, BrepSelector2.ToBrep(crv2))

        ' The curve collected from the last is pulled onto the first face of lastBrep and
        ' converted to NURBS, so the toe offset below is measured along that face.
        Dim OffsetRefFo As NurbsCurve = CurveConverter4.ToNurbs(CurvePuller.Pull(CurveCollector.Collect(currentLast), FaceListReader.GetFace(BrepFaceAccess.GetFaces(BrepSelector2.ToBrep(FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)))), NumericConstants.GetInt(0)), NumericConstants.GetDouble(16))(NumericConstants.GetInt(0)))
        ' The first try offsets the toe reference along the face by +Thickness.
        Dim toe_counterpart As NurbsCurve = CurveConverter4.ToNurbs(CurveOnSurfaceOffsetter.Offset(OffsetRefFo, FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)), ThicknessReader.Read(Me), NumericConstants.GetDouble(16))(NumericConstants.GetInt(0)))

        ' The offset must land on the expected side. If it moved to a smaller corner X while
        ' Thickness is above the threshold, or to a larger corner X while Thickness is below it,
        ' the offset is redone with the negated thickness. Example: Thickness 2, reference corner
        ' X 10 and offset corner X 8 gives isInward and a redo with -2. VB And/Or evaluate both
        ' sides here.
        Dim isInward As Boolean = PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(toe_counterpart, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(OffsetRefFo, NumericConstants.GetInt(2) <> 0))) And ThicknessReader.Read(Me) > NumericConstants.GetDouble(13)
        If isInward Or (PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(toe_counterpart, NumericConstants.GetInt(2) <> 0))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(OffsetRefFo, NumericConstants.GetInt(2) <> 0))) And ThicknessReader.Read(Me) < NumericConstants.GetDouble(13)) Then
            toe_counterpart = CurveConverter4.ToNurbs(CurveOnSurfaceOffsetter.Offset(OffsetRefFo, FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)), -ThicknessReader.Read(Me), NumericConstants.GetDouble(16))(NumericConstants.GetInt(0)))
        End If

        Dim Srf6 As Surface
        ' The toe counterpart is extruded along a vector built from constants and shifted by a
        ' second one, so the strip can cross the swing brep.
        Srf6 = SurfaceExtruder.Extrude(toe_counterpart, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(44)))
        SurfaceSetter.Apply(Srf6, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(12)))

        ' The strip cuts the swing brep, and one curve of the result is used as the raw top line.
        BrepBrepIntersector.Intersect(BrepSelector2.ToBrep(Srf6), SwingBrepReader.Get(Me), NumericConstants.GetDouble(16), intersectionCurves, Nothing)

        Dim Tmin_crv As Curve = intersectionCurves(NumericConstants.GetInt(0))
        ' The direction is set here and on every curve derived below, so blending and later
        ' closest-point work see the same orientation.
        CurveDirectionSetter.SetDirection(Tmin_crv, NumericConstants.GetDouble(24))

        ' With blending off, or a factor equal to the threshold, the raw intersection curve
        ' becomes the top curve. Otherwise the toe counterpart is projected onto the support
        ' surface and blended with the raw curve by the factor, and the blend is projected back
        ' onto that surface, so the top curve stays on it.
        If (If(BlendFlagReader.IsEnabled(Me), 1, 0) = NumericConstants.GetInt(0)) Or BlendFactorReader.GetFactor(Me) = NumericConstants.GetDouble(13) Then
            TopCurveWriter.Set(Me, CType(CurveConverter3.Convert(Tmin_crv), NurbsCurve))
        Else
            Dim projectedCurve As Curve = SurfaceCurveProjector.Project(crv2, toe_counterpart)
            CurveDirectionSetter.SetDirection(projectedCurve, NumericConstants.GetDouble(24))
            Dim blendedCurve As Curve = CurveBlender.Blend(Tmin_crv, projectedCurve, BlendFactorReader.GetFactor(Me))
            CurveDirectionSetter.SetDirection(blendedCurve, NumericConstants.GetDouble(24))
            TopCurveWriter.Set(Me, CType(SurfaceCurveProjector.Project(crv2, blendedCurve), NurbsCurve))
        End If

        ' The direction is set again on the stored curve because the CurveConverter3 and
        ' projection results are new curves. It is then offset with the same arguments as the
        ' joined bottom outline.
        CurveDirectionSetter.SetDirection(TopCurveReader.Get(Me), NumericConstants.GetDouble(24))
        TopCurveWriter.Set(Me, CurveOffsetter.Apply(TopCurveReader.Get(Me), NumericConstants.GetInt(3), NumericConstants.GetInt(1), NumericConstants.GetInt(0) <> 0))

        Dim bottomSubD As SubD
        ' Three tests pick one of eight SubD readers: IsSubD on the current bottom combined with
        ' the last value check, then CurveClassifier, then the insert flag together with a
        ' non-null primary reader. The fallback readers in each pair are used without a null
        ' check, so they must return a SubD.
        If BottomSubDCheck.IsSubD(currentBottom) And (If(LastValueReader.GetValue(currentLast) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0)) Then
            If If(CurveClassifier.Check(currentLast), 1, 0) = NumericConstants.GetInt(0) Then
                If (If(InsertFlagReader.IsSet(Me), 1, 0) = NumericConstants.GetInt(0)) And SubDReaderA.GetSubD(currentLast) IsNot Nothing Then
                    ' Every branch keeps the same side rule: offset by +Thickness, and if the
                    ' result's bounding-box corner X is below the source's, offset again by
                    ' -Thickness. Example: source corner X 5 and offset corner X 3 triggers the
                    ' redo.
                    bottomSubD = SubDOffsetter.Offset(SubDReaderA.GetSubD(currentLast), ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(bottomSubD, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(SubDReaderA.GetSubD(currentLast), NumericConstants.GetInt(2) <> 0))) Then
                        bottomSubD = SubDOffsetter.Offset(SubDReaderA.GetSubD(currentLast), -ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    End If
                Else
                    bottomSubD = SubDOffsetter.Offset(SubDReaderB.GetSubD(currentLast), ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(bottomSubD, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(SubDReaderB.GetSubD(currentLast), NumericConstants.GetInt(2) <> 0))) Then
                        bottomSubD = SubDOffsetter.Offset(SubDReaderB.GetSubD(currentLast), -ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    End If
                End If
            Else
                If (If(InsertFlagReader.IsSet(Me), 1, 0) = NumericConstants.GetInt(0)) And SubDReaderC.GetSubD(currentLast) IsNot Nothing Then
                    bottomSubD = SubDOffsetter.Offset(SubDReaderC.GetSubD(currentLast), ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(bottomSubD, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(SubDReaderC.GetSubD(currentLast), NumericConstants.GetInt(2) <> 0))) Then
                        bottomSubD = SubDOffsetter.Offset(SubDReaderC.GetSubD(currentLast), -ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    End If
                Else
                    bottomSubD = SubDOffsetter.Offset(SubDReaderD.GetSubD(currentLast), ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(bottomSubD, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(SubDReaderD.GetSubD(currentLast), NumericConstants.GetInt(2) <> 0))) Then
                        bottomSubD = SubDOffsetter.Offset(SubDReaderD.GetSubD(currentLast), -ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    End If
                End If
            End If
        Else
            If If(CurveClassifier.Check(currentLast), 1, 0) = NumericConstants.GetInt(0) Then
                If (If(InsertFlagReader.IsSet(Me), 1, 0) = NumericConstants.GetInt(0)) And SubDReaderE.GetSubD(currentLast) IsNot Nothing Then
                    bottomSubD = SubDOffsetter.Offset(SubDReaderE.GetSubD(currentLast), ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(bottomSubD, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(SubDReaderE.GetSubD(currentLast), NumericConstants.GetInt(2) <> 0))) Then
                        bottomSubD = SubDOffsetter.Offset(SubDReaderE.GetSubD(currentLast), -ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    End If
                Else
                    bottomSubD = SubDOffsetter.Offset(SubDReaderF.GetSubD(currentLast), ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(bottomSubD, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(SubDReaderF.GetSubD(currentLast), NumericConstants.GetInt(2) <> 0))) Then
                        bottomSubD = SubDOffsetter.Offset(SubDReaderF.GetSubD(currentLast), -ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    End If
                End If
            Else
                If (If(InsertFlagReader.IsSet(Me), 1, 0) = NumericConstants.GetInt(0)) And SubDReaderG.GetSubD(currentLast) IsNot Nothing Then
                    bottomSubD = SubDOffsetter.Offset(SubDReaderG.GetSubD(currentLast), ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(bottomSubD, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(SubDReaderG.GetSubD(currentLast), NumericConstants.GetInt(2) <> 0))) Then
                        bottomSubD = SubDOffsetter.Offset(SubDReaderG.GetSubD(currentLast), -ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    End If
                Else
                    bottomSubD = SubDOffsetter.Offset(SubDReaderH.GetSubD(currentLast), ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(bottomSubD, NumericConstants.GetInt(2) <> 0))) < PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(SubDReaderH.GetSubD(currentLast), NumericConstants.GetInt(2) <> 0))) Then
                        bottomSubD = SubDOffsetter.Offset(SubDReaderH.GetSubD(currentLast), -ThicknessReader.Read(Me), NumericConstants.GetInt(0) <> 0)
                    End If
                End If
            End If
        End If

        ' The adjust stage runs only when this flag is set; without it the SubD is stored exactly
        ' as offset above, with no snapping.
        If AdjustFlagReader.IsSet(Me) Then
            If If(InsertFlagReader.IsSet(Me), 1, 0) = NumericConstants.GetInt(0) Then
                ' Without the insert flag the box source depends on both the forme and its
                ' orientation; with it, the insert's brep is used instead of the last.
                If LastFormeReader.HasForme(currentLast) And FormeOrientationCheck.IsOriented(currentLast) Then
                    lastBrep = ConvexBrepBuilder.Create(HeelBreastBoxBuilder.CreateBox(currentLast))
                Else
                    lastBrep = ConvexBrepBuilder.Create(FormeBoxReader.GetForme(currentLast))
                End If
            Else
                lastBrep = ConvexBrepBuilder.Create(BrepConverter.ToBrep(currentInsert))
            End If

            ' The normal at the origin's closest point picks the sign again, but here a Z below
            ' the threshold gives +Thickness, the reverse of the earlier outer-thickness offset.
            SurfaceClosestPointSetter.ClosestPoint(FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)), OriginProvider.Origin(), paramU, paramV)
            If VectorAxisClassifierC.GetZ(VectorOps.NormalAt(FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)), paramU, paramV)) < NumericConstants.GetDouble(13) Then
                OffsetBrepWriter.Set(Me, BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)), ThicknessReader.Read(Me), NumericConstants.GetDouble(16))))
            Else
                OffsetBrepWriter.Set(Me, BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetItem(BrepAccess.GetSurfaces(lastBrep), NumericConstants.GetInt(0)), -ThicknessReader.Read(Me), NumericConstants.GetDouble(16))))
            End If

            ' The stored offset brep's first face becomes a NURBS surface that is rebuilt to fixed
            ' point counts. It is then extended on each of four sides by the last's scale times a
            ' constant and rebuilt after every extension. Each CType needs the extension result to
            ' be a NurbsSurface.
            Dim trimSurface As NurbsSurface = FaceToNurbs.Convert(FaceListReader.GetFace(BrepFaceAccess.GetFaces(OffsetBrepReader.Get(Me)), NumericConstants.GetInt(0)))
            trimSurface = SurfaceRebuilder.Rebuild(trimSurface, NumericConstants.GetInt(1), NumericConstants.GetInt(1), NumericConstants.GetInt(19), NumericConstants.GetInt(11))
            trimSurface = CType(IsoCurveFactory.Extend(trimSurface, CType(NumericConstants.GetInt(7), IsoStatus), SingletonHolder468.GetScale(currentLast) * NumericConstants.GetDouble(2), NumericConstants.GetInt(0) <> 0), NurbsSurface)
            trimSurface = SurfaceRebuilder.Rebuild(trimSurface, NumericConstants.GetInt(1), NumericConstants.GetInt(1), NumericConstants.GetInt(19), NumericConstants.GetInt(11))
            trimSurface = CType(IsoCurveFactory.Extend(trimSurface, CType(NumericConstants.GetInt(6), IsoStatus), SingletonHolder468.GetScale(currentLast) * NumericConstants.GetDouble(2), NumericConstants.GetInt(0) <> 0), NurbsSurface)
            trimSurface = SurfaceRebuilder.Rebuild(trimSurface, NumericConstants.GetInt(1), NumericConstants.GetInt(1), NumericConstants.GetInt(19), NumericConstants.GetInt(11))
            trimSurface = CType(IsoCurveFactory.Extend(trimSurface, CType(NumericConstants.GetInt(5), IsoStatus), SingletonHolder468.GetScale(currentLast) * NumericConstants.GetDouble(2), NumericConstants.GetInt(0) <> 0), NurbsSurface)
            trimSurface = SurfaceRebuilder.Rebuild(trimSurface, NumericConstants.GetInt(1), NumericConstants.GetInt(1), NumericConstants.GetInt(19), NumericConstants.GetInt(11))
            trimSurface = CType(IsoCurveFactory.Extend(trimSurface, CType(NumericConstants.GetInt(1), IsoStatus), SingletonHolder468.GetScale(currentLast) * NumericConstants.GetDouble(2), NumericConstants.GetInt(0) <> 0), NurbsSurface)
            trimSurface = SurfaceRebuilder.Rebuild(trimSurface, NumericConstants.GetInt(1), NumericConstants.GetInt(1), NumericConstants.GetInt(19), NumericConstants.GetInt(11))

            ' The extended face is thickened into a solid scaled by the last's scale and factor;
            ' only vertices inside this solid are moved below.
            Dim insideBrep As Brep = BrepThickener.Thicken(FaceListReader.GetFace(BrepFaceAccess.GetFaces(BrepSelector2.ToBrep(trimSurface)), NumericConstants.GetInt(0)), SingletonHolder468.GetScale(currentLast) * NumericConstants.GetDouble(227) * LastFactorReader.GetFactor(currentLast) / NumericConstants.GetDouble(5), NumericConstants.GetDouble(227), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(2) <> 0)
            Dim insideIndices As List(Of Integer) = IntListFactory.Create()
            Dim outsideIndices As List(Of Integer) = IntListFactory.Create()
            Dim subDGeometry As GeometryBase = GeometryDuplicator.Duplicate(bottomSubD)

            ' Indices run from the first value up to the last index reported for the vertex list.
            ' VertexFinder can return Nothing for an index, and such indices are skipped instead
            ' of being classified.
            Dim vertexCount As Integer = VertexCounter.GetLastIndex(SubDVertexAccess.GetVertices(bottomSubD))
            For vertexIndex As Integer = NumericConstants.GetInt(0) To vertexCount Step NumericConstants.GetInt(2)
                Dim vertex As SubDVertex = VertexFinder.Find(SubDVertexAccess.GetVertices(bottomSubD), vertexIndex)
                If vertex IsNot Nothing Then
                    Dim vertexPoint As Point3d = VertexPointReader.GetControlPoint(vertex)
                    ' Each vertex's control point is tested against the solid with a tolerance,
                    ' and its index is recorded by the result.
                    If PointInsideTest.IsInside(insideBrep, vertexPoint, NumericConstants.GetDouble(14), NumericConstants.GetInt(0) <> 0) Then
                        ListAdder.Add(insideIndices, vertexIndex)
                    Else
                        ListAdder.Add(outsideIndices, vertexIndex)
                    End If
                End If
            Next

            Dim moveCount As Integer = VertexCounter.GetLastIndex(SubDVertexAccess.GetVertices(bottomSubD))
            ' Each vertex index is matched against every recorded inside index, so the work grows
            ' with the vertex count times the inside count. A vertex is moved once per matching
            ' entry.
            For moveIndex As Integer = NumericConstants.GetInt(0) To moveCount Step NumericConstants.GetInt(2)
                For Each insideIndex As Integer In insideIndices
                    If moveIndex = insideIndex Then
                        Dim movedVertex As SubDVertex = VertexFinder.Find(SubDVertexAccess.GetVertices(bottomSubD), moveIndex)
                        Dim movedPoint As Point3d = VertexPointReader.GetControlPoint(movedVertex)
                        ' The probe line keeps the vertex's X and Y and spans two fixed Z values;
                        ' splitting it against the swing brep yields the hit points, and that
                        ' array must not be empty.
                        Dim verticalLine As New Line(New Point3d(PointXReader2.GetX(movedPoint), PointYReader2.GetY(movedPoint), NumericConstants.GetDouble(12)), New Point3d(PointXReader2.GetX(movedPoint), PointYReader2.GetY(movedPoint), NumericConstants.GetDouble(11)))
                        Dim hitPoints As Point3d()
                        CurveSplitter4.Split(CurveConverter2.ToNurbsCurve(verticalLine), SwingBrepReader.Get(Me), NumericConstants.GetDouble(16), Nothing, hitPoints)
                        Dim hitPoint As Point3d = hitPoints(NumericConstants.GetInt(0))
                        ' With blending active the vertex is also pulled straight onto the swing
                        ' face. When the hit point and the pulled point differ by more than the
                        ' tolerance, the vertex goes to the point at factor times the length from
                        ' the hit point along the segment, pulled back onto the face. Example: a
                        ' gap of 4 and factor 0.25 gives a point 1 unit from the hit point.
                        ' Otherwise the pulled point is used, and with blending off the hit point
                        ' is used.
                        If BlendFlagReader.IsEnabled(Me) And BlendFactorReader.GetFactor(Me) > NumericConstants.GetDouble(13) Then
                            Dim swingFace As BrepFace = FaceListReader.GetFace(BrepFaceAccess.GetFaces(SwingBrepReader.Get(Me)), NumericConstants.GetInt(0))
                            Dim facePoints(NumericConstants.GetInt(2) - 1) As Point3d
                            facePoints(NumericConstants.GetInt(0)) = movedPoint
                            Dim facePoint As Point3d = FacePointPuller.Pull(swingFace, facePoints, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))
                            If DistanceCalculator.Distance(hitPoint, facePoint) > NumericConstants.GetDouble(14) Then
                                Dim segment As NurbsCurve = CurveConverter2.ToNurbsCurve(New Line(hitPoint, facePoint))
                                Dim blendPoint As Point3d = CurveParameterPoint.PointAtLength(segment, CurveLengthCalculator.GetLength(segment) * BlendFactorReader.GetFactor(Me))
                                Dim blendFace As BrepFace = FaceListReader.GetFace(BrepFaceAccess.GetFaces(SwingBrepReader.Get(Me)), NumericConstants.GetInt(0))
                                Dim blendPoints(NumericConstants.GetInt(2) - 1) As Point3d
                                blendPoints(NumericConstants.GetInt(0)) = blendPoint
                                Dim pulledPoint As Point3d = FacePointPuller.Pull(blendFace, blendPoints, NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))
                                VertexMover.SetControlPoint(movedVertex, pulledPoint, NumericConstants.GetInt(2) <> 0)
                            Else
                                VertexMover.SetControlPoint(movedVertex, facePoint, NumericConstants.GetInt(2) <> 0)
                            End If
                        Else
                            VertexMover.SetControlPoint(movedVertex, hitPoint, NumericConstants.GetInt(2) <> 0)
                        End If
                    End If
                Next
            Next
            ' The update runs after all moves, so the surface points read in the edge pass below
            ' come from the moved control points.
            SubDUpdater.Update(bottomSubD, NumericConstants.GetInt(0) <> 0)

            ' The last's collected curve is offset in a plane by Thickness and pulled onto the
            ' swing face; vertices near this trace are the ones snapped to the top curve.
            Dim offsetTrace As Curve = PlanarCurveOffsetter.Offset(CurveCollector.Collect(currentLast), PlaneFactory2.Create(), ThicknessReader.Read(Me), NumericConstants.GetDouble(16), CType(NumericConstants.GetInt(4), CurveOffsetCornerStyle))(NumericConstants.GetInt(0))
            Dim projectedTrace As Curve = CurvePuller.Pull(offsetTrace, FaceListReader.GetFace(BrepFaceAccess.GetFaces(SwingBrepReader.Get(Me)), NumericConstants.GetInt(0)), NumericConstants.GetDouble(16))(NumericConstants.GetInt(0))
            Dim edgeIndices As List(Of Integer) = IntListFactory.Create()
            Dim traceParam As Double

            ' A vertex qualifies when any of its edges carries the compared tag and its surface
            ' point lies within the last's scale times a constant of the closest point on the
            ' pulled trace. The distance uses the surface point, while the snap below moves the
            ' control point.
            Dim edgeCount As Integer = VertexCounter.GetLastIndex(SubDVertexAccess.GetVertices(bottomSubD))
            For edgeIndex As Integer = NumericConstants.GetInt(0) To edgeCount Step NumericConstants.GetInt(2)
                Dim edgeVertex As SubDVertex = VertexFinder.Find(SubDVertexAccess.GetVertices(bottomSubD), edgeIndex)
                If edgeVertex IsNot Nothing Then
                    Dim hasTaggedEdge As Boolean = NumericConstants.GetInt(0) <> 0
                    For Each edge As SubDEdge In VertexEdgeAccess.GetEdges(edgeVertex)
                        If CInt(EdgeTagReader.GetTag(edge)) = NumericConstants.GetInt(4) Then
                            hasTaggedEdge = NumericConstants.GetInt(2) <> 0
                        End If
                    Next
                    If hasTaggedEdge Then
                        Dim controlPoint As Point3d = VertexPointReader.GetControlPoint(edgeVertex)
                        Dim surfacePoint As Point3d = VertexSurfacePointReader.GetSurfacePoint(edgeVertex)
                        CurveParameterFinder.ClosestPoint(projectedTrace, surfacePoint, traceParam)
                        Dim tracePoint As Point3d = CurvePointEvaluator.PointAt(projectedTrace, traceParam)
                        If DistanceCalculator.Distance(tracePoint, surfacePoint) < SingletonHolder468.GetScale(currentLast) * NumericConstants.GetDouble(92) Then
                            ListAdder.Add(edgeIndices, edgeIndex)
                        End If
                    End If
                End If
            Next

            Dim topParam As Double
            Dim snapCount As Integer = VertexCounter.GetLastIndex(SubDVertexAccess.GetVertices(bottomSubD))
            ' Each qualifying control point moves to its closest point on the stored top curve, so
            ' the top curve must be set before this stage. The nested loop matches indices the
            ' same way as the move pass.
            For snapIndex As Integer = NumericConstants.GetInt(0) To snapCount Step NumericConstants.GetInt(2)
                For Each taggedIndex As Integer In edgeIndices
                    If snapIndex = taggedIndex Then
                        Dim snapVertex As SubDVertex = VertexFinder.Find(SubDVertexAccess.GetVertices(bottomSubD), snapIndex)
                        Dim snapPoint As Point3d = VertexPointReader.GetControlPoint(snapVertex)
                        CurveParameterFinder.ClosestPoint(TopCurveReader.Get(Me), snapPoint, topParam)
                        Dim topPoint As Point3d = CurvePointEvaluator.PointAt(TopCurveReader.Get(Me), topParam)
                        VertexMover.SetControlPoint(snapVertex, topPoint, NumericConstants.GetInt(2) <> 0)
                    End If
                Next
            Next
            ' The second update applies the snapped positions before the SubD is stored and
            ' converted.
            SubDUpdater.Update(bottomSubD, NumericConstants.GetInt(0) <> 0)
        End If

        ' Only one of the two breps is written per call: the inner one from reader E or the outer
        ' one from reader F, each offset by -Thickness. The other keeps whatever value it already
        ' held.
        If If(CurveClassifier.Check(currentLast), 1, 0) = NumericConstants.GetInt(0) Then
            InnerBrepWriter.Set(Me, BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetItem(BrepAccess.GetSurfaces(LastBrepReaderE.GetBrep(currentLast)), NumericConstants.GetInt(0)), -ThicknessReader.Read(Me), NumericConstants.GetDouble(16))))
        Else
            OuterBrepWriter.Set(Me, BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetItem(BrepAccess.GetSurfaces(LastBrepReaderF.GetBrep(currentLast)), NumericConstants.GetInt(0)), -ThicknessReader.Read(Me), NumericConstants.GetDouble(16))))
        End If

        BottomSubDWriter.Set(Me, bottomSubD)
        ' The brep is converted from the SubD read back from this instance, so it reflects the
        ' snapping done in the adjust stage.
        BottomBrepWriter.Set(Me, SubDToBrep.Convert(BottomSubDReader.Get(Me)))

        Dim topBrep As Brep = BrepSelector2.ToBrep(crv2)
        Dim splitCurves(NumericConstants.GetInt(2) - 1) As Curve
        splitCurves(NumericConstants.GetInt(0)) = TopCurveReader.Get(Me)
        ' The support surface is split by the top curve, and OffBrep is reused for the pieces.
        OffBrep = BrepSplitter.Split(topBrep, splitCurves, NumericConstants.GetDouble(16))

        Dim baseBrep As Brep
        ' The piece whose bounding-box corner has the smaller X becomes the base for every section
        ' cut. Example: corners at X 50 and 20 give the piece at 20.
        If PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(OffBrep(NumericConstants.GetInt(0)), NumericConstants.GetInt(2) <> 0))) > PointXReader2.GetX(BoundingBoxCurveReader.GetCorner(BoundingBoxFactory.GetBoundingBox(OffBrep(NumericConstants.GetInt(2)), NumericConstants.GetInt(2) <> 0))) Then
            baseBrep = OffBrep(NumericConstants.GetInt(2))
        Else
            baseBrep = OffBrep(NumericConstants.GetInt(0))
        End If

        '********************************************************************************
        'SECTION CURVES
        '********************************************************************************
        Dim sectionLine1 As New Line(New Point3d(PointXReader2.GetX(SectionStartReader1.Get(currentLast)) / NumericConstants.GetDouble(1), PointYReader2.GetY(SectionStartReader1.Get(currentLast)), CoordinateZ.GetZ(SectionStartReader1.Get(currentLast))), New Point3d(PointXReader2.GetX(SectionEndReader1.Get(currentLast)) / NumericConstants.GetDouble(1), PointYReader2.GetY(SectionEndReader1.Get(currentLast)), CoordinateZ.GetZ(SectionEndReader1.Get(currentLast))))
        ' Each section line is lengthened at both ends and extruded into a cutting strip, and a
        ' second vector is applied to the strip. Its intersection with the base gives the stored
        ' section, and a curve whose start has the larger Y is handed to CurveDisposer.Apply.
        ' Section 1's endpoints have their X divided by a constant.
        LineExtender.Extend(sectionLine1, NumericConstants.GetDouble(29), NumericConstants.GetDouble(29))
        Dim sectionBrep1 As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(CurveConverter2.ToNurbsCurve(sectionLine1), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(20))))
        SurfaceSetter.Apply(sectionBrep1, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(65)))
        BrepBrepIntersector.Intersect(sectionBrep1, baseBrep, NumericConstants.GetDouble(16), intersectionCurves, Nothing)
        Section1Writer.Set(Me, CType(intersectionCurves(NumericConstants.GetInt(0)), NurbsCurve))
        If PointYReader2.GetY(PointReader.GetStart(Section1Reader.Get(Me))) > PointYReader2.GetY(AnchorPointReader.GetEnd(Section1Reader.Get(Me))) Then
            CurveDisposer.Apply(Section1Reader.Get(Me))
        End If

        ' Section 2 uses the same two points as section 1, but with their X left as it is.
        Dim sectionLine2 As New Line(SectionStartReader1.Get(currentLast), SectionEndReader1.Get(currentLast))
        LineExtender.Extend(sectionLine2, NumericConstants.GetDouble(29), NumericConstants.GetDouble(29))
        Dim sectionBrep2 As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(CurveConverter2.ToNurbsCurve(sectionLine2), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(20))))
        SurfaceSetter.Apply(sectionBrep2, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(65)))
        BrepBrepIntersector.Intersect(sectionBrep2, baseBrep, NumericConstants.GetDouble(16), intersectionCurves, Nothing)
        Section2Writer.Set(Me, CType(intersectionCurves(NumericConstants.GetInt(0)), NurbsCurve))
        If PointYReader2.GetY(PointReader.GetStart(Section2Reader.Get(Me))) > PointYReader2.GetY(AnchorPointReader.GetEnd(Section2Reader.Get(Me))) Then
            CurveDisposer.Apply(Section2Reader.Get(Me))
        End If

        ' Sections 3 to 5 take the start points of what their readers return; sections 2, 6 and 7
        ' use the returned points directly.
        Dim sectionLine3 As New Line(PointReader.GetStart(SectionStartReader3.Get(currentLast)), PointReader.GetStart(SectionEndReader3.Get(currentLast)))
        LineExtender.Extend(sectionLine3, NumericConstants.GetDouble(29), NumericConstants.GetDouble(29))
        Dim sectionBrep3 As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(CurveConverter2.ToNurbsCurve(sectionLine3), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(20))))
        SurfaceSetter.Apply(sectionBrep3, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(65)))
        BrepBrepIntersector.Intersect(sectionBrep3, baseBrep, NumericConstants.GetDouble(16), intersectionCurves, Nothing)
        Section3Writer.Set(Me, CType(intersectionCurves(NumericConstants.GetInt(0)), NurbsCurve))
        If PointYReader2.GetY(PointReader.GetStart(Section3Reader.Get(Me))) > PointYReader2.GetY(AnchorPointReader.GetEnd(Section3Reader.Get(Me))) Then
            CurveDisposer.Apply(Section3Reader.Get(Me))
        End If

        Dim sectionLine4 As New Line(PointReader.GetStart(SectionStartReader4.Get(currentLast)), PointReader.GetStart(SectionEndReader4.Get(currentLast)))
        LineExtender.Extend(sectionLine4, NumericConstants.GetDouble(29), NumericConstants.GetDouble(29))
        Dim sectionBrep4 As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(CurveConverter2.ToNurbsCurve(sectionLine4), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(20))))
        SurfaceSetter.Apply(sectionBrep4, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(65)))
        BrepBrepIntersector.Intersect(sectionBrep4, baseBrep, NumericConstants.GetDouble(16), intersectionCurves, Nothing)
        Section4Writer.Set(Me, CType(intersectionCurves(NumericConstants.GetInt(0)), NurbsCurve))
        If PointYReader2.GetY(PointReader.GetStart(Section4Reader.Get(Me))) > PointYReader2.GetY(AnchorPointReader.GetEnd(Section4Reader.Get(Me))) Then
            CurveDisposer.Apply(Section4Reader.Get(Me))
        End If

        Dim sectionLine5 As New Line(PointReader.GetStart(SectionStartReader5.Get(currentLast)), PointReader.GetStart(SectionEndReader5.Get(currentLast)))
        LineExtender.Extend(sectionLine5, NumericConstants.GetDouble(29), NumericConstants.GetDouble(29))
        Dim sectionBrep5 As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(CurveConverter2.ToNurbsCurve(sectionLine5), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(20))))
        SurfaceSetter.Apply(sectionBrep5, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(65)))
        BrepBrepIntersector.Intersect(sectionBrep5, baseBrep, NumericConstants.GetDouble(16), intersectionCurves, Nothing)
        Section5Writer.Set(Me, CType(intersectionCurves(NumericConstants.GetInt(0)), NurbsCurve))
        If PointYReader2.GetY(PointReader.GetStart(Section5Reader.Get(Me))) > PointYReader2.GetY(AnchorPointReader.GetEnd(Section5Reader.Get(Me))) Then
            CurveDisposer.Apply(Section5Reader.Get(Me))
        End If

        Dim sectionLine6 As New Line(SectionStartReader6.Get(currentLast), SectionEndReader6.Get(currentLast))
        LineExtender.Extend(sectionLine6, NumericConstants.GetDouble(29), NumericConstants.GetDouble(29))
        Dim sectionBrep6 As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(CurveConverter2.ToNurbsCurve(sectionLine6), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(20))))
        SurfaceSetter.Apply(sectionBrep6, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(65)))
        BrepBrepIntersector.Intersect(sectionBrep6, baseBrep, NumericConstants.GetDouble(16), intersectionCurves, Nothing)
        Section6Writer.Set(Me, CType(intersectionCurves(NumericConstants.GetInt(0)), NurbsCurve))
        If PointYReader2.GetY(PointReader.GetStart(Section6Reader.Get(Me))) > PointYReader2.GetY(AnchorPointReader.GetEnd(Section6Reader.Get(Me))) Then
            CurveDisposer.Apply(Section6Reader.Get(Me))
        End If

        Dim sectionLine7 As New Line(SectionStartReader7.Get(currentLast), SectionEndReader7.Get(currentLast))
        LineExtender.Extend(sectionLine7, NumericConstants.GetDouble(29), NumericConstants.GetDouble(29))
        Dim sectionBrep7 As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(CurveConverter2.ToNurbsCurve(sectionLine7), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(20))))
        SurfaceSetter.Apply(sectionBrep7, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(65)))
        BrepBrepIntersector.Intersect(sectionBrep7, baseBrep, NumericConstants.GetDouble(16), intersectionCurves, Nothing)
        Section7Writer.Set(Me, CType(intersectionCurves(NumericConstants.GetInt(0)), NurbsCurve))
        If PointYReader2.GetY(PointReader.GetStart(Section7Reader.Get(Me))) > PointYReader2.GetY(AnchorPointReader.GetEnd(Section7Reader.Get(Me))) Then
            CurveDisposer.Apply(Section7Reader.Get(Me))
        End If

        ' Section 8 adds the X of section 7's endpoints to the X of the last curve's start and
        ' divides by the constant used for section 1. Example: 40 plus 10 gives 50 before the
        ' division.
        Dim sectionLine8 As New Line(New Point3d((PointXReader2.GetX(SectionStartReader7.Get(currentLast)) + PointXReader2.GetX(PointReader.GetStart(LastCurveReader.GetCurve(currentLast)))) / NumericConstants.GetDouble(1), PointYReader2.GetY(SectionStartReader7.Get(currentLast)), CoordinateZ.GetZ(SectionStartReader7.Get(currentLast))), New Point3d((PointXReader2.GetX(SectionEndReader7.Get(currentLast)) + PointXReader2.GetX(PointReader.GetStart(LastCurveReader.GetCurve(currentLast)))) / NumericConstants.GetDouble(1), PointYReader2.GetY(SectionEndReader7.Get(currentLast)), CoordinateZ.GetZ(SectionEndReader7.Get(currentLast))))
        LineExtender.Extend(sectionLine8, NumericConstants.GetDouble(29), NumericConstants.GetDouble(29))
        Dim sectionBrep8 As Brep = BrepSelector2.ToBrep(SurfaceExtruder.Extrude(CurveConverter2.ToNurbsCurve(sectionLine8), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(20))))
        SurfaceSetter.Apply(sectionBrep8, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(65)))
        BrepBrepIntersector.Intersect(sectionBrep8, baseBrep, NumericConstants.GetDouble(16), intersectionCurves, Nothing)
        Section8Writer.Set(Me, CType(intersectionCurves(NumericConstants.GetInt(0)), NurbsCurve))
        ' The orientation check for section 8 reads its curve through SingletonHolder001.Get(Me).
        If PointYReader2.GetY(PointReader.GetStart(SingletonHolder001.Get(Me))) > PointYReader2.GetY(AnchorPointReader.GetEnd(SingletonHolder001.Get(Me))) Then
            CurveDisposer.Apply(SingletonHolder001.Get(Me))
        End If

        Dim curveParam As Double
        ' The parameter on the top curve nearest section 6's start is found and passed to
        ' ParameterSetter. Section 6 must be stored first. The X of the evaluated vector there
        ' decides whether the top curve goes to CurveDisposer.Apply.
        CurveParameterFinder.ClosestPoint(TopCurveReader.Get(Me), PointReader.GetStart(Section6Reader.Get(Me)), curveParam)
        ParameterSetter.SetParameter(TopCurveReader.Get(Me), curveParam)
        If VectorAxisClassifierA.GetX(NumberConverter.Evaluate(TopCurveReader.Get(Me), curveParam)) < NumericConstants.GetDouble(13) Then
            CurveDisposer.Apply(TopCurveReader.Get(Me))
        End If

        ' The same check at section 6's start is applied to the bottommost curve stored near the
        ' beginning of the method.
        CurveParameterFinder.ClosestPoint(BottommostCurveReader.Get(Me), PointReader.GetStart(Section6Reader.Get(Me)), curveParam)
        ParameterSetter.SetParameter(BottommostCurveReader.Get(Me), curveParam)
        If VectorAxisClassifierA.GetX(NumberConverter.Evaluate(BottommostCurveReader.Get(Me), curveParam)) < NumericConstants.GetDouble(13) Then
            CurveDisposer.Apply(BottommostCurveReader.Get(Me))
        End If

        ' The success value comes from a constant comparison; the only other exit is the early
        ' False after the SubD check.
        success = NumericConstants.GetInt(2) <> 0
        Return success
    End Function

#End Region

End Class
