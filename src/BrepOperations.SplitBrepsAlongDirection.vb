' Splits and rejoins Breps, reads a blended vector at a mesh point, lifts curve control points
' above another curve, moves an object to picked points, and returns a Mesh after adding a Brep to
' the document. The members share no state; each one reads tolerances and constants from
' DataTables and strings from StringTable on every call. SplitBrepsAlongDirection calls
' BrepSplitter.ujv twice and BrepJoiner.wes once or twice, returning Nothing whenever a split does
' not give exactly two pieces. The two document-facing members add, transform or delete objects in
' the document's object table as side effects.
Partial Module BrepOperations
    ''' <summary>
    ''' Blends corner vectors of the mesh face that a MeshPoint lies on, weighting each corner by
    ''' the point's per-corner parameters. It returns the EmptyVectorFactory vector when the point
    ''' has no mesh, names a face out of range, or the sum fails VectorZeroTest.upx.
    ''' </summary>
    Public Function ComputeMeshPointVector(ByVal index As Rhino.Geometry.MeshPoint) As Rhino.Geometry.Vector3d
        Dim mesh As Rhino.Geometry.Mesh
        Dim face As Rhino.Geometry.MeshFace
        Dim nor As Double()
        Dim weight As Rhino.Geometry.Vector3d
        Dim noNormals As Boolean
        Dim isQuad As Boolean

        If index Is Nothing OrElse MeshPointResolver.aykz(index) Is Nothing Then
            Return EmptyVectorFactory.aylb()
        End If

        mesh = MeshPointResolver.aykz(index)
        ' noNormals compares a count from the vnu collection with zero; when it is zero, vnw is
        ' run on that same collection first, because the corner loop below reads per-vertex
        ' vectors from it.
        noNormals = MeshTopologyReader.ayld(MeshCopier.vnu(mesh)) = 0
        If noNormals Then
            MeshNormalizer.vnw(MeshCopier.vnu(mesh))
        End If

        ' The face index must satisfy 0 <= index < face count; an index of -1, or one equal to the
        ' count, returns the empty vector instead of reaching aylh.
        If MeshPointIndexer.aylf(index) < 0 OrElse Not (MeshPointIndexer.aylf(index) < MeshCountProvider.vno(MeshFaceReader.vms(mesh))) Then
            Return EmptyVectorFactory.aylb()
        End If

        face = MeshFaceFetcher.aylh(MeshFaceReader.vms(mesh), MeshPointIndexer.aylf(index))
        ' nor holds one weight per corner, so nor(i) pairs with corners(i); it needs at least four
        ' entries for a quad face and three otherwise.
        nor = MeshParameterReader.aylj(index)
        ' The sum starts from a vector whose three components are the same DataTables value, and
        ' each corner term is added onto it.
        weight = New Rhino.Geometry.Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13))
        isQuad = FaceValidityChecker.ayll(face)

        ' A quad face sums corners A to D; otherwise only A to C are used and the fourth index is
        ' never read.
        If isQuad Then
            Dim corners As Integer() = {MeshFaceIndexA.ayln(face), MeshFaceIndexB.aylp(face), MeshFaceIndexC.aylr(face), MeshFaceIndexD.aylt(face)}
            For i As Integer = 0 To 3
                ' Each corner vector is scaled by its weight, passed through aylz, then added; the
                ' weight goes through CSng, so it is narrowed to single precision first.
                weight = VectorAdder.Add(weight, VectorNormalizer2.aylz(VectorScaler2.aylx(CSng(nor(i)), VectorComponentSelector.aylv(MeshCopier.vnu(mesh), corners(i)))))
            Next
        Else
            Dim corners As Integer() = {MeshFaceIndexA.ayln(face), MeshFaceIndexB.aylp(face), MeshFaceIndexC.aylr(face)}
            For i As Integer = 0 To 2
                weight = VectorAdder.Add(weight, VectorNormalizer2.aylz(VectorScaler2.aylx(CSng(nor(i)), VectorComponentSelector.aylv(MeshCopier.vnu(mesh), corners(i)))))
            Next
        End If

        If Not VectorZeroTest.upx(weight) Then
            Return EmptyVectorFactory.aylb()
        End If

        Return weight
    End Function


    ''' <summary>
    ''' Splits a by b, keeps the piece lying furthest along ax, splits b by that piece and joins the
    ''' kept piece to one of the new halves. It returns Nothing when any split does not give two
    ''' pieces, when ax is not matched, or when neither join is valid.
    ''' </summary>
    Public Function SplitBrepsAlongDirection(ByVal a As Rhino.Geometry.Brep, ByVal b As Rhino.Geometry.Brep, ByVal ax As Rhino.Geometry.Vector3d) As Rhino.Geometry.Brep

        ' Every split and join here uses the same DataTables tolerance, so changing it shifts all
        ' of these steps together.
        Dim pieces As Rhino.Geometry.Brep() = BrepSplitter.ujv(a, b, DataTables.GetDouble(16))
        If pieces.Length <> 2 Then
            Return Nothing
        End If

        Dim b1 As Rhino.Geometry.Brep
        Dim maxX As Rhino.Geometry.Point3d
        Dim bb As Rhino.Geometry.BoundingBox
        Dim first As Double

        ' The axis tests run X, then Y, then Z, and the first classifier whose value equals one of
        ' the two DataTables constants picks the branch; a vector matching none falls through to
        ' Return Nothing. The constant-21 branches keep the piece whose tnc box point has the
        ' larger coordinate, and the constant-27 branches keep the smaller. Example: pieces(0)
        ' gives 10 and pieces(1) gives 4, so branch 21 keeps pieces(0) and branch 27 keeps
        ' pieces(1); at equal values both keep pieces(1), since the tests are strict.
        If VectorAxisClassifierA.vpc(ax) = DataTables.GetDouble(21) Then
            bb = BoundingBoxFactory.tmq(pieces(0), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            first = PointXReader2.GetX(maxX)
            bb = BoundingBoxFactory.tmq(pieces(1), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            If first > PointXReader2.GetX(maxX) Then
                b1 = pieces(0)
            Else
                b1 = pieces(1)
            End If

        ElseIf VectorAxisClassifierA.vpc(ax) = DataTables.GetDouble(27) Then
            bb = BoundingBoxFactory.tmq(pieces(0), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            first = PointXReader2.GetX(maxX)
            bb = BoundingBoxFactory.tmq(pieces(1), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            If first < PointXReader2.GetX(maxX) Then
                b1 = pieces(0)
            Else
                b1 = pieces(1)
            End If

        ElseIf VectorAxisClassifierB.vpe(ax) = DataTables.GetDouble(21) Then
            bb = BoundingBoxFactory.tmq(pieces(0), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            first = PointYReader2.GetY(maxX)
            bb = BoundingBoxFactory.tmq(pieces(1), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            If first > PointYReader2.GetY(maxX) Then
                b1 = pieces(0)
            Else
                b1 = pieces(1)
            End If

        ElseIf VectorAxisClassifierB.vpe(ax) = DataTables.GetDouble(27) Then
            bb = BoundingBoxFactory.tmq(pieces(0), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            first = PointYReader2.GetY(maxX)
            bb = BoundingBoxFactory.tmq(pieces(1), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            If first < PointYReader2.GetY(maxX) Then
                b1 = pieces(0)
            Else
                b1 = pieces(1)
            End If

        ElseIf VectorAxisClassifierC.uuj(ax) = DataTables.GetDouble(21) Then
            bb = BoundingBoxFactory.tmq(pieces(0), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            first = CoordinateZ.GetZ(maxX)
            bb = BoundingBoxFactory.tmq(pieces(1), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            If first > CoordinateZ.GetZ(maxX) Then
                b1 = pieces(0)
            Else
                b1 = pieces(1)
            End If

        ElseIf VectorAxisClassifierC.uuj(ax) = DataTables.GetDouble(27) Then
            bb = BoundingBoxFactory.tmq(pieces(0), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            first = CoordinateZ.GetZ(maxX)
            bb = BoundingBoxFactory.tmq(pieces(1), True)
            maxX = BoundingBoxCurveReader.tnc(bb)
            If first < CoordinateZ.GetZ(maxX) Then
                b1 = pieces(0)
            Else
                b1 = pieces(1)
            End If

        Else
            Return Nothing
        End If

        ' The second split reverses the roles: b is cut by the kept piece b1, and its two results
        ' become the candidates for joining to b1.
        pieces = BrepSplitter.ujv(b, b1, DataTables.GetDouble(16))

        If pieces.Length <> 2 Then
            Return Nothing
        End If

        ' pieces(0) is tried first, and pieces(1) is used only if that join fails
        ' BrepValidityChecker.IsValid.
        Dim mup As Rhino.Geometry.Brep() = {b1, pieces(0)}

        ' Only the first Brep returned by wes is checked, so any further joined results are
        ' ignored.
        Dim brrb As Rhino.Geometry.Brep = BrepJoiner.wes(mup, DataTables.GetDouble(16))(0)

        If BrepValidityChecker.IsValid(brrb) Then Return brrb

        mup = {b1, pieces(1)}

        Dim pok As Rhino.Geometry.Brep = BrepJoiner.wes(mup, DataTables.GetDouble(16))(0)

        If BrepValidityChecker.IsValid(pok) Then Return pok

        Return Nothing
    End Function

    ''' <summary>
    ''' Walks every control point of a NURBS copy of crv, finds where svr crosses a plane placed at
    ''' that point's X, and raises the control point so that its Z is at least the chosen crossing's
    ''' Z plus a DataTables offset. Points with no crossing are left as they are. The returned curve
    ''' is the NURBS conversion, not crv itself.
    ''' </summary>
    Public Function ExtractCurveIntersection(crv As Rhino.Geometry.Curve, svr As Rhino.Geometry.Curve) As Rhino.Geometry.Curve

        Dim ncrv As Rhino.Geometry.NurbsCurve
        Dim gcv As Integer
        Dim g As Integer
        Dim pt As Rhino.Geometry.ControlPoint
        Dim gpt As Rhino.Geometry.Point3d
        Dim tor As Rhino.Geometry.Plane
        Dim crvin As Rhino.Geometry.Intersect.CurveIntersections
        Dim ptroff As Rhino.Geometry.Point3d
        Dim firstin As Rhino.Geometry.Point3d
        Dim er As Double
        Dim lastHit As Integer
        Dim ix As Integer
        Dim inx As Double
        Dim rx As Boolean
        Dim zy As Double

        ncrv = CurveConverter4.ToNurbsCurve(crv)
        ' gcv is the last control point index, so the loop below is inclusive; a curve with no
        ' control points gives -1 and the loop does not run.
        gcv = CurveIndexCalculator.Count(ControlPointSelector.GetPoints(ncrv)) - 1
        g = 0

        Do While g <= gcv

            pt = ControlPointFinder2.GetAt(ControlPointSelector.GetPoints(ncrv), g)
            gpt = ControlPointReader2.GetLocation(pt)
            ' The plane origin takes only X from the control point, with its other two coordinates
            ' set to the same DataTables constant, and its orientation comes from
            ' DefaultPlaneFactory.upf.
            tor = New Rhino.Geometry.Plane(New Rhino.Geometry.Point3d(PointXReader2.GetX(gpt), DataTables.GetDouble(13), DataTables.GetDouble(13)), DefaultPlaneFactory.upf())
            crvin = CurvePlaneIntersector.Intersect(svr, tor, DataTables.GetDouble(16))

            If crvin IsNot Nothing AndAlso CurveIntersectionCounter.Count(crvin) > 0 Then
                ptroff = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(crvin, 0))
                ' When there are several crossings, the one nearest in Y to the control point
                ' wins, starting from event 0 and replacing it only on a strictly smaller gap.
                ' Example: a control point at Y = 5 with crossings at Y = 3, 8 and 6 gives gaps 2,
                ' 3 and 1, so Y = 6 is kept; a tie keeps the earlier event.
                er = AbsoluteDistanceProvider.Abs(PointYReader2.GetY(ptroff) - PointYReader2.GetY(gpt))
                lastHit = CurveIntersectionCounter.Count(crvin) - 1

                For ix = 1 To lastHit
                    firstin = IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetEvent(crvin, ix))
                    inx = AbsoluteDistanceProvider.Abs(PointYReader2.GetY(firstin) - PointYReader2.GetY(gpt))
                    rx = inx < er
                    If rx = True Then
                        er = inx
                        ptroff = firstin
                    End If
                Next

                zy = CoordinateZ.GetZ(ptroff) + DataTables.GetDouble(1)

                ' Points already at or above zy are kept, so the curve is only ever pushed upward;
                ' a raised point is written back at index g.
                If CoordinateZ.GetZ(gpt) < zy Then
                    PointOffsetter.SetValue(gpt, zy)
                    CurveSegmentDivider.SetPoint(ControlPointSelector.GetPoints(ncrv), g, gpt)
                End If
            End If

            g = g + 1

        Loop

        Return ncrv

    End Function

    ''' <summary>
    ''' Asks for a base point, a source object and a set of targets, then moves the source once for
    ''' each target that is a point object, using a translation built from that target's location
    ''' and the base point.
    ''' </summary>
    Public Sub TransformSelectedObjects(doc As Rhino.RhinoDoc)

        Dim basePointRef As Rhino.DocObjects.ObjRef
        Dim basePoint As Rhino.Geometry.Point3d
        Dim sourceRef As Rhino.DocObjects.ObjRef
        Dim targetRefs As Rhino.DocObjects.ObjRef()
        Dim targets As Rhino.DocObjects.ObjRef()
        Dim otg As Integer
        Dim gt As Rhino.Geometry.Point3d
        Dim xf As Rhino.Geometry.Transform

        ObjectPicker.wda(StringTable.sus(76353), False, Rhino.DocObjects.ObjectType.Point, basePointRef)
        If basePointRef Is Nothing Then
            Exit Sub
        End If
        basePoint = PointObjectLocator.uwz(TryCast(GeometryExtractor.GetGeometry(basePointRef), Rhino.Geometry.Point))
        ' The selection is cleared between prompts so that an earlier pick does not carry into the
        ' next one.
        DocumentSelectionClearer.wdq(DocumentAccess2.GetObjects(doc))
        ObjectPicker.wda(StringTable.sus(76312), False, Rhino.DocObjects.ObjectType.AnyObject, sourceRef)
        If sourceRef Is Nothing Then
            Exit Sub
        End If
        DocumentSelectionClearer.wdq(DocumentAccess2.GetObjects(doc))
        MultiObjectPicker.wzc(StringTable.sus(76484), False, Rhino.DocObjects.ObjectType.AnyObject, targetRefs)
        ' This clear runs before the null check, so the selection is reset even when the target
        ' prompt is cancelled.
        DocumentSelectionClearer.wdq(DocumentAccess2.GetObjects(doc))
        If targetRefs Is Nothing Then
            Exit Sub
        End If
        targets = targetRefs
        otg = 0

        Do While otg < targets.Length
            Dim target As Rhino.DocObjects.ObjRef = targets(otg)

            Dim targetPoint As Rhino.Geometry.Point = TryCast(GeometryExtractor.GetGeometry(target), Rhino.Geometry.Point)
            ' Targets that are not point objects are skipped without a message; each point target
            ' gets its own transform from the fixed base point, so three point targets transform
            ' the source three times.
            If targetPoint IsNot Nothing Then
                gt = PointObjectLocator.uwz(targetPoint)

                xf = TransformFactory.Translation(CurveFactory2.Subtract(gt, basePoint))

                ObjectTransformer.Transform(DocumentAccess2.GetObjects(doc), sourceRef, xf, False)
            End If

            otg = otg + 1
        Loop
    End Sub

    ''' <summary>
    ''' Adds a1 to the document with attributes named from StringTable, prints a prompt that
    ''' includes sta, reads the geometry of the object returned by ujf as a Mesh, deletes both
    ''' objects and returns that Mesh.
    ''' </summary>
    Public Function CreateMeshFromBrep(ByVal doc As Rhino.RhinoDoc, ByVal a1 As Rhino.Geometry.Brep, ByVal sta As Integer) As Rhino.Geometry.Mesh
        Dim Green As Rhino.Geometry.Mesh
        Dim enAllign As Rhino.DocObjects.ObjectAttributes
        Dim gg As System.Guid
        Dim rhObjectGuid As System.Guid
        Dim otgh As Rhino.Geometry.Mesh

        enAllign = New Rhino.DocObjects.ObjectAttributes()
        AttributeNameSetter.tou(enAllign, StringTable.sus(75256))
        rhObjectGuid = MeshBuilder.tlg(DocumentAccess2.GetObjects(doc), a1, enAllign)
        CommandPrompt2.tny(TextFormatter2.ujn(StringTable.sus(75230), IntFormatter.uvl(sta), StringTable.sus(75026)), False)
        gg = ObjectIdGetter.GetId(DocumentObjectLookup.ujf(DocumentAccess2.GetObjects(doc)))
        ' TryCast gives Nothing when that geometry is not a Mesh, and in that case Nothing is
        ' returned.
        otgh = TryCast(DimensionCaster.tmi(DimensionFactory2.ujj(DocumentAccess2.GetObjects(doc), gg)), Rhino.Geometry.Mesh)
        ' Both objects are deleted only after the Mesh has been read from the second one.
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), rhObjectGuid, True)
        ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), gg, True)
        Green = otgh

        Return Green
    End Function

End Module
