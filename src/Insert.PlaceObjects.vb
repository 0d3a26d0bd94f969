' Moves the insert's placement data to a new position and builds cross-section curves from scanned
' geometry. PlaceObjects computes one transform and applies it to the nine stored planes, the brep
' list, an optional SubD produced by a document script, and every property holding supported
' geometry; it also mirrors the centre point's Y. AddSlicedMeshes cuts the scan mesh against the
' same nine planes, and AddBrepSections intersects the scan brep with eight of them; both store
' their results on the target from the shared singleton. The section methods read the planes that
' PlaceObjects rewrites, so their output follows whatever plane state exists when they run. Each
' function returns True on every path that reaches its end.
Imports Rhino
Imports Rhino.Geometry
Imports Rhino.DocObjects
Imports System.Reflection

#Region "BrariRex"
Partial Public Class Insert

    ''' <summary>
    ''' Does anything only when the current Last passes the validity check. It fills the model
    ''' first, then applies one transform to each plane, to the brep list, to the optional SubD and
    ''' to the reflected geometry properties, so all of them move together.
    ''' </summary>
    Friend Function PlaceObjects(ByVal doc As RhinoDoc) As Boolean
        If CurveAnalyzer.IsValid(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) Then
            InsertModelFiller.Fill(Me, True)
            ' The transform is computed once here and reused for every plane, brep and property
            ' below, so they all move by the same amount.
            Dim xform As Rhino.Geometry.Transform = ShellHolder017.GetTransform(CurveOptionFactory.Create())

            ' Each of the nine plane blocks follows the same steps. It copies the stored plane,
            ' transforms the copy, normalizes its axis and rebuilds the plane from the moved
            ' origin, the normalized axis and NormalCalc's vector, then writes it back through the
            ' matching writer.
            Dim workPlane As New Rhino.Geometry.Plane(BasePlaneReader.GetPlane(Me))
            PlaneTransformer.Transform(workPlane, xform)
            Dim axis As Vector3d = PlaneAxisGetter.GetAxis(workPlane)
            VectorNormalizer.Normalize(axis)
            BasePlaneWriter.SetPlane(Me, New Rhino.Geometry.Plane(PointFactory2.GetOrigin(workPlane), axis, NormalCalc.GetVector(workPlane)))

            workPlane = New Rhino.Geometry.Plane(SidePlaneReader1.GetPlane(Me))
            PlaneTransformer.Transform(workPlane, xform)
            axis = PlaneAxisGetter.GetAxis(workPlane)
            VectorNormalizer.Normalize(axis)
            SidePlaneWriter1.SetPlane(Me, New Rhino.Geometry.Plane(PointFactory2.GetOrigin(workPlane), axis, NormalCalc.GetVector(workPlane)))

            ' ContextProvider's plane is written back through SidePlaneWriter2, so this pair fills
            ' the second side slot. The section methods read that slot through ContextProvider
            ' again.
            workPlane = New Rhino.Geometry.Plane(ContextProvider.GetPlane(Me))
            PlaneTransformer.Transform(workPlane, xform)
            axis = PlaneAxisGetter.GetAxis(workPlane)
            VectorNormalizer.Normalize(axis)
            SidePlaneWriter2.SetPlane(Me, New Rhino.Geometry.Plane(PointFactory2.GetOrigin(workPlane), axis, NormalCalc.GetVector(workPlane)))

            workPlane = New Rhino.Geometry.Plane(SidePlaneReader3.GetPlane(Me))
            PlaneTransformer.Transform(workPlane, xform)
            axis = PlaneAxisGetter.GetAxis(workPlane)
            VectorNormalizer.Normalize(axis)
            SidePlaneWriter3.SetPlane(Me, New Rhino.Geometry.Plane(PointFactory2.GetOrigin(workPlane), axis, NormalCalc.GetVector(workPlane)))

            ' PlaneProvider pairs with SidePlaneWriter4 in the same way. Swapping a reader and
            ' writer between blocks would move one plane into another plane's slot.
            workPlane = New Rhino.Geometry.Plane(PlaneProvider.GetPlane(Me))
            PlaneTransformer.Transform(workPlane, xform)
            axis = PlaneAxisGetter.GetAxis(workPlane)
            VectorNormalizer.Normalize(axis)
            SidePlaneWriter4.SetPlane(Me, New Rhino.Geometry.Plane(PointFactory2.GetOrigin(workPlane), axis, NormalCalc.GetVector(workPlane)))

            workPlane = New Rhino.Geometry.Plane(SidePlaneReader5.GetPlane(Me))
            PlaneTransformer.Transform(workPlane, xform)
            axis = PlaneAxisGetter.GetAxis(workPlane)
            VectorNormalizer.Normalize(axis)
            SidePlaneWriter5.SetPlane(Me, New Rhino.Geometry.Plane(PointFactory2.GetOrigin(workPlane), axis, NormalCalc.GetVector(workPlane)))

            workPlane = New Rhino.Geometry.Plane(SidePlaneReader6.GetPlane(Me))
            PlaneTransformer.Transform(workPlane, xform)
            axis = PlaneAxisGetter.GetAxis(workPlane)
            VectorNormalizer.Normalize(axis)
            SidePlaneWriter6.SetPlane(Me, New Rhino.Geometry.Plane(PointFactory2.GetOrigin(workPlane), axis, NormalCalc.GetVector(workPlane)))

            workPlane = New Rhino.Geometry.Plane(SidePlaneReader7.GetPlane(Me))
            PlaneTransformer.Transform(workPlane, xform)
            axis = PlaneAxisGetter.GetAxis(workPlane)
            VectorNormalizer.Normalize(axis)
            SidePlaneWriter7.SetPlane(Me, New Rhino.Geometry.Plane(PointFactory2.GetOrigin(workPlane), axis, NormalCalc.GetVector(workPlane)))

            workPlane = New Rhino.Geometry.Plane(SidePlaneReader8.GetPlane(Me))
            PlaneTransformer.Transform(workPlane, xform)
            axis = PlaneAxisGetter.GetAxis(workPlane)
            VectorNormalizer.Normalize(axis)
            SidePlaneWriter8.SetPlane(Me, New Rhino.Geometry.Plane(PointFactory2.GetOrigin(workPlane), axis, NormalCalc.GetVector(workPlane)))

            ' The centre point is not passed through the transform; only its Y is negated, and X
            ' and Z are kept. For instance (3, 4, 5) becomes (3, -4, 5), and a second call flips
            ' it back to (3, 4, 5).
            CentrePointWriter.SetPoint(Me, New Point3d(PointXReader2.GetX(CentrePointReader.GetPoint(Me)), -PointYReader2.GetY(CentrePointReader.GetPoint(Me)), CoordinateZ.GetZ(CentrePointReader.GetPoint(Me))))

            ' A Nothing list skips this step. No write-back follows, so the transform acts only on
            ' the Brep objects the reader returns.
            If BrepListReader.GetBreps(Me) IsNot Nothing Then
                For Each modelBrep As Brep In BrepListReader.GetBreps(Me)
                    BrepEditor.ApplyTransform(modelBrep, xform)
                Next
            End If

            ' The SubD branch runs only when the mode value from DataTables(5) equals 1. It also
            ' needs SubD enabled on the current Last and a source SubD present; And evaluates both
            ' of those checks.
            Dim mode As Integer = DataTables.GetInt(5)
            If mode = 1 Then
                If SubDEnabledCheck.IsEnabled(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) And SubDSourceReader.GetSubD(Me) IsNot Nothing Then
                    Dim attributes As New ObjectAttributes()
                    ' The cutting surface is square: a plane built from DataTables coordinates,
                    ' with both parameter domains running from DataTables(11) to DataTables(12).
                    Dim cutSurface As New PlaneSurface(New Rhino.Geometry.Plane(New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(21), DataTables.GetDouble(13))), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)))
                    ' One attributes object is reused. Its name is set before each Add, so the
                    ' surface is added under the first table string and the SubD under the second.
                    AttributeNameSetter.SetName(attributes, StringTable.GetString(94366))
                    Dim surfaceId As Guid = SingletonSlot020.Add(DocumentAccess2.GetObjects(doc), cutSurface, attributes)
                    AttributeNameSetter.SetName(attributes, StringTable.GetString(94445))
                    Dim subDId As Guid = SubDObjectAdder.Add(DocumentAccess2.GetObjects(doc), SubDSourceReader.GetSubD(Me), attributes)
                    ' The script works on the objects just added. The next line takes the
                    ' document's most recent object as the script's output, so the script has to
                    ' leave its result as the newest object or different geometry is read.
                    CommandPrompt2.RunScript(StringTable.GetString(94463), False)
                    Dim lastId As Guid = ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc)))
                    ' If the found object's geometry is not a SubD, TryCast yields Nothing and
                    ' Nothing is stored.
                    SubDWriter.SetSubD(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), lastId)), SubD))
                    ' Once the result's geometry has been read into this insert, the temporary
                    ' SubD, the script's result and the cutting surface are all deleted from the
                    ' document.
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), subDId, True)
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), lastId, True)
                    ObjectAddOperator.Delete(DocumentAccess2.GetObjects(doc), surfaceId, True)
                End If
            End If

            'Transform the geometry properties with the same transform
            Dim properties As PropertyInfo() = PropertyReader.GetProperties(FormNameReader.GetTypeOf(Me))
            ' Every property of this instance's runtime type is read by name using the call type
            ' from DataTables(4). Each value is tested against eight geometry shapes; on a match
            ' it is transformed and written back with the call type from DataTables(9). A value
            ' that matches none is left untouched.
            For Each prop As PropertyInfo In properties
                Dim value As Object = CallByName(Me, MemberResolver.GetName(prop), CType(DataTables.GetInt(4), CallType))

                ' A NurbsCurve is transformed and then stored back through the same property name.
                Dim curve As NurbsCurve = TryCast(value, NurbsCurve)
                If curve IsNot Nothing Then
                    BrepEditor.ApplyTransform(curve, xform)
                    CallByName(Me, MemberResolver.GetName(prop), CType(DataTables.GetInt(9), CallType), curve)
                End If

                ' The TryCast result replaces the initial value, so curveList is Nothing unless
                ' the property holds a List(Of NurbsCurve). Its curves are transformed one by one
                ' and the same list object is written back.
                Dim curveList As List(Of NurbsCurve) = EmptyBrepSource.Create()
                curveList = TryCast(value, List(Of NurbsCurve))
                If curveList IsNot Nothing Then
                    For Each listCurve As NurbsCurve In curveList
                        BrepEditor.ApplyTransform(listCurve, xform)
                    Next
                    CallByName(Me, MemberResolver.GetName(prop), CType(DataTables.GetInt(9), CallType), curveList)
                End If

                ' NurbsSurface and SubD values follow the same transform-then-store pattern as
                ' single curves.
                Dim surface As NurbsSurface = TryCast(value, NurbsSurface)
                If surface IsNot Nothing Then
                    BrepEditor.ApplyTransform(surface, xform)
                    CallByName(Me, MemberResolver.GetName(prop), CType(DataTables.GetInt(9), CallType), surface)
                End If

                ' Only the Brep branch is guarded. If transforming or writing back a Brep throws,
                ' the exception is swallowed, that property keeps whatever state the failure left,
                ' and the loop moves on to the next property.
                Dim brepValue As Brep = TryCast(value, Brep)
                If brepValue IsNot Nothing Then
                    Try
                        BrepEditor.ApplyTransform(brepValue, xform)
                        CallByName(Me, MemberResolver.GetName(prop), CType(DataTables.GetInt(9), CallType), brepValue)
                    Catch ex As Exception
                    End Try
                End If

                Dim subdValue As SubD = TryCast(value, SubD)
                If subdValue IsNot Nothing Then
                    BrepEditor.ApplyTransform(subdValue, xform)
                    CallByName(Me, MemberResolver.GetName(prop), CType(DataTables.GetInt(9), CallType), subdValue)
                End If

                ' Linear, radial and angular dimensions each need their own TryCast, since each
                ' check matches only its class and subclasses.
                Dim linearDim As LinearDimension = TryCast(value, LinearDimension)
                If linearDim IsNot Nothing Then
                    BrepEditor.ApplyTransform(linearDim, xform)
                    CallByName(Me, MemberResolver.GetName(prop), CType(DataTables.GetInt(9), CallType), linearDim)
                End If

                Dim radialDim As RadialDimension = TryCast(value, RadialDimension)
                If radialDim IsNot Nothing Then
                    BrepEditor.ApplyTransform(radialDim, xform)
                    CallByName(Me, MemberResolver.GetName(prop), CType(DataTables.GetInt(9), CallType), radialDim)
                End If

                Dim angularDim As AngularDimension = TryCast(value, AngularDimension)
                If angularDim IsNot Nothing Then
                    BrepEditor.ApplyTransform(angularDim, xform)
                    CallByName(Me, MemberResolver.GetName(prop), CType(DataTables.GetInt(9), CallType), angularDim)
                End If
            Next
        End If
        ' True is returned whether or not the validity check passed, so the result does not tell
        ' callers whether anything moved.
        Return True
    End Function

    ''' <summary>
    ''' Sections the scan mesh held by the shared model. It can keep the outline of the lowest
    ''' slice, then builds one section per chosen plane. includeAll forces every output; otherwise
    ''' the selection list from the settings picks them. Nothing happens unless both the scan mesh
    ''' and the selection list exist.
    ''' </summary>
    Friend Function AddSlicedMeshes(ByVal doc As RhinoDoc, ByVal includeAll As Boolean) As Boolean
        Dim lowestMesh As Mesh = Nothing
        Dim currentZ As Double
        Dim lowestZ As Double

        ' And evaluates both sides, so the selection list is fetched even when the mesh is
        ' Nothing.
        If ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())) IsNot Nothing And ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) IsNot Nothing Then
            ConsoleOutput.WriteLine(StringTable.GetString(94305))

            Dim currentLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
            ' AndAlso binds tighter than Or, so this is (count = 1 AndAlso item 0 matches) Or
            ' includeAll. Item 0 is read only when the count is 1.
            Dim singleSelection As Boolean = CountReader.GetCount(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))) = 1 AndAlso ListItemReader.GetItem(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), 0) = StringTable.GetString(94297) Or includeAll

            If singleSelection Then
                ' The mesh is split by a plane whose origin Z is SingletonHolder468's value on the
                ' current Last times DataTables(271), plus the base height. For instance, values
                ' of 40, 0.5 and 10 place the plane at Z = 30.
                Dim slices As Mesh() = MeshSplitter.Split(ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), New Rhino.Geometry.Plane(New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), SingletonHolder468.GetValue(currentLast) * DataTables.GetDouble(271) + BaseHeightReader.GetHeight(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()))), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))))
                ' lowestZ starts at DataTables(20). A piece is chosen only if its bounding-box
                ' minimum Z is strictly below the current lowest, so on a tie the earlier piece
                ' wins. With minimum Z values 3, -1 and -1 and a start above 3, the second piece
                ' is kept.
                lowestZ = DataTables.GetDouble(20)
                For Each slice As Mesh In slices
                    Dim bounds As BoundingBox = BoundingBoxFactory.GetBounds(slice, False)
                    Dim minPoint As Point3d = BoundingBoxMin.GetMin(bounds)
                    currentZ = CoordinateZ.GetZ(minPoint)
                    If currentZ < lowestZ Then
                        lowestZ = currentZ
                        lowestMesh = slice
                    End If
                Next
                ' Only the first section polyline of the lowest piece is kept. Nothing is
                ' stored when no piece was picked or it has no section.
                Dim sections As Polyline() = Nothing
                ' The chosen piece is sectioned by a second plane built from DataTables values,
                ' separate from the split plane above.
                If lowestMesh IsNot Nothing Then sections = MeshSectioner.CreateSections(lowestMesh, New Rhino.Geometry.Plane(New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(21))))
                If sections IsNot Nothing AndAlso sections.Length > 0 Then
                    ' The first polyline is converted to a NURBS curve and stored on the target
                    ' from SingletonHolder457.
                    SingletonSlot024.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), CurveNurbsConverter.Convert(sections(0)))
                End If
            End If

            ' The nine checks are independent, and Or evaluates both sides. A plane's section is
            ' built when its key string appears in the selection or includeAll is set. Every
            ' section comes from the same scan mesh through SingletonSlot025, each against one
            ' stored plane.
            If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69547)) Or includeAll Then
                ' Slots 026 to 034 take, in that order, the base plane, side 1, ContextProvider,
                ' side 3, PlaneProvider and sides 5 to 8. This matches the order in which
                ' PlaceObjects writes the planes.
                SingletonSlot026.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.CreateSection(ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), BasePlaneReader.GetPlane(Me)))
            End If
            If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69542)) Or includeAll Then
                SingletonSlot027.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.CreateSection(ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), SidePlaneReader1.GetPlane(Me)))
            End If
            If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69565)) Or includeAll Then
                SingletonSlot028.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.CreateSection(ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), ContextProvider.GetPlane(Me)))
            End If
            If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69504)) Or includeAll Then
                SingletonSlot029.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.CreateSection(ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), SidePlaneReader3.GetPlane(Me)))
            End If
            If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69571)) Or includeAll Then
                SingletonSlot030.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.CreateSection(ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), PlaneProvider.GetPlane(Me)))
            End If
            If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69572)) Or includeAll Then
                SingletonSlot031.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.CreateSection(ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), SidePlaneReader5.GetPlane(Me)))
            End If
            If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69593)) Or includeAll Then
                SingletonSlot032.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.CreateSection(ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), SidePlaneReader6.GetPlane(Me)))
            End If
            If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69588)) Or includeAll Then
                SingletonSlot033.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.CreateSection(ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), SidePlaneReader7.GetPlane(Me)))
            End If
            If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69411)) Or includeAll Then
                SingletonSlot034.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), SingletonSlot025.CreateSection(ScanMeshReader.GetMesh(SingletonHolder479.GetModel(SingletonHolder455.GetInstance())), SidePlaneReader8.GetPlane(Me)))
            End If
        End If
        ' Returns True whether or not the mesh or the selection list was present.
        Return True
    End Function

    ''' <summary>
    ''' Intersects the scan brep on the current Last with eight stored planes, every one except the
    ''' base plane. The resulting curves are joined, and the first joined curve is stored as NURBS
    ''' in slots 035 to 042 on the target.
    ''' </summary>
    Friend Function AddBrepSections(ByVal doc As RhinoDoc, ByVal includeAll As Boolean) As Boolean
        Dim sectionCurves As Curve() = Nothing
        ' The whole body sits in one Try. If any step throws, for example indexing element 0 when
        ' joining yields no curve, the exception is swallowed and the remaining planes are
        ' skipped. Sections stored before the failure stay in place.
        Try
            ' As in the mesh method, And evaluates both sides, so the selection is read even when
            ' the brep is Nothing.
            If ScanBrepReader.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())) IsNot Nothing And ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) IsNot Nothing Then
                Dim message As String = StringTable.GetString(69256)
                ConsoleOutput.WriteLine(message)

                If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69344)) Or includeAll Then
                    ' The intersection and the join both use the tolerance from DataTables(16).
                    ' Only the first joined curve is kept; when a plane cuts the brep into several
                    ' loops, the others are dropped.
                    BrepCurveIntersector.Intersect(ScanBrepReader.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), SidePlaneReader1.GetPlane(Me), DataTables.GetDouble(16), sectionCurves, Nothing)
                    SingletonSlot035.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), CurveConverter4.ToNurbs(CurveArrayFactory.Join(sectionCurves, DataTables.GetDouble(16))(0)))
                End If
                ' Each remaining block repeats the same steps for its plane. A block runs when its
                ' key string is in the selection or includeAll is set.
                If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69375)) Or includeAll Then
                    BrepCurveIntersector.Intersect(ScanBrepReader.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), ContextProvider.GetPlane(Me), DataTables.GetDouble(16), sectionCurves, Nothing)
                    SingletonSlot036.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), CurveConverter4.ToNurbs(CurveArrayFactory.Join(sectionCurves, DataTables.GetDouble(16))(0)))
                End If
                If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69363)) Or includeAll Then
                    BrepCurveIntersector.Intersect(ScanBrepReader.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), SidePlaneReader3.GetPlane(Me), DataTables.GetDouble(16), sectionCurves, Nothing)
                    SingletonSlot037.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), CurveConverter4.ToNurbs(CurveArrayFactory.Join(sectionCurves, DataTables.GetDouble(16))(0)))
                End If
                If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69364)) Or includeAll Then
                    BrepCurveIntersector.Intersect(ScanBrepReader.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), PlaneProvider.GetPlane(Me), DataTables.GetDouble(16), sectionCurves, Nothing)
                    SingletonSlot038.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), CurveConverter4.ToNurbs(CurveArrayFactory.Join(sectionCurves, DataTables.GetDouble(16))(0)))
                End If
                If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69321)) Or includeAll Then
                    BrepCurveIntersector.Intersect(ScanBrepReader.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), SidePlaneReader5.GetPlane(Me), DataTables.GetDouble(16), sectionCurves, Nothing)
                    SingletonSlot039.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), CurveConverter4.ToNurbs(CurveArrayFactory.Join(sectionCurves, DataTables.GetDouble(16))(0)))
                End If
                If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69314)) Or includeAll Then
                    BrepCurveIntersector.Intersect(ScanBrepReader.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), SidePlaneReader6.GetPlane(Me), DataTables.GetDouble(16), sectionCurves, Nothing)
                    SingletonSlot040.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), CurveConverter4.ToNurbs(CurveArrayFactory.Join(sectionCurves, DataTables.GetDouble(16))(0)))
                End If
                If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69337)) Or includeAll Then
                    BrepCurveIntersector.Intersect(ScanBrepReader.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), SidePlaneReader7.GetPlane(Me), DataTables.GetDouble(16), sectionCurves, Nothing)
                    SingletonSlot041.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), CurveConverter4.ToNurbs(CurveArrayFactory.Join(sectionCurves, DataTables.GetDouble(16))(0)))
                End If
                If KeyMatcher.Contains(ObjectKindResolver.GetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(69332)) Or includeAll Then
                    BrepCurveIntersector.Intersect(ScanBrepReader.GetBrep(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), SidePlaneReader8.GetPlane(Me), DataTables.GetDouble(16), sectionCurves, Nothing)
                    SingletonSlot042.SetSection(SingletonHolder457.GetTarget(SingletonHolder455.GetInstance()), CurveConverter4.ToNurbs(CurveArrayFactory.Join(sectionCurves, DataTables.GetDouble(16))(0)))
                End If
            End If
        Catch ex As Exception
        End Try
        ' Returns True even when an exception ended the sections early.
        Return True
    End Function
End Class
#End Region
