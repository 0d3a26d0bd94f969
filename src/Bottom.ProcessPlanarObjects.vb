' Moves this object's stored geometry into a working frame and reads dimension values back from
' the Rhino document. ProcessPlanarObjects builds one transform and applies it to two stored
' planes. It mirrors a stored point in Y and may replace the stored SubD with the result of a
' scripted command run on it and a temporary plane surface. It then walks every property by
' reflection to transform curves, surfaces, breps and dimensions. ApplyObjectKindRules picks one
' of four handlers from a shared settings key, and ImportDimensionsFromDocument looks up dimension
' objects by stored ids and refreshes the values derived from them.
Imports System.Reflection
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry

Partial Public Class Bottom
    ''' <summary>
    ''' Transforms this object's planes, point, optional SubD and every geometry-typed property with
    ''' a single transform. When the guard at the top is false nothing is changed, and the function
    ''' returns True in either case, so callers cannot tell the two outcomes apart from the result.
    ''' </summary>
    Friend Function ProcessPlanarObjects(a As RhinoDoc) As Boolean
        Dim xform As Transform
        Dim workPlane As Plane
        Dim xAxis As Vector3d, yAxis As Vector3d
        Dim properties As PropertyInfo()
        Dim cutSurface As PlaneSurface
        Dim surfaceId As Guid, subDId As Guid, resultId As Guid
        Dim value As Object
        Dim curve As NurbsCurve
        Dim curveList As List(Of NurbsCurve)
        Dim surface As NurbsSurface
        Dim solid As Brep
        Dim linear As LinearDimension
        Dim radial As RadialDimension
        Dim angular As AngularDimension
        Dim attributes As ObjectAttributes

        ' All work is gated on this shared-state check; a false result skips every step below,
        ' including the reflection pass.
        If CurveAnalyzer.Evaluate(SingletonHolder456.GetValue(SingletonHolder455.GetInstance())) Then
            ' The flag is set before any geometry is touched, so it stays set even if a later step
            ' throws.
            BottomStateSetter.SetFlag(Me, True)
            ' One transform is built here and reused for both planes and every reflected property,
            ' so all stored geometry moves by exactly the same amount.
            xform = ShellHolder017.CreateTransform(CurveOptionFactory.Create())
            ' Each stored plane is copied into workPlane, transformed, then rebuilt from its
            ' transformed origin and the two axes read from it before being written back.
            workPlane = New Plane(ViewNameReader.GetPlane(Me))
            PlaneTransformer.Apply(workPlane, xform)
            xAxis = PlaneAxisGetter.GetXAxis(workPlane)
            yAxis = NormalCalc.GetYAxis(workPlane)
            BottomPlaneSetter1.SetPlane(Me, New Plane(PointFactory2.GetOrigin(workPlane), xAxis, yAxis))
            workPlane = New Plane(ControlPointReader3.GetPlane(Me))
            PlaneTransformer.Apply(workPlane, xform)
            xAxis = PlaneAxisGetter.GetXAxis(workPlane)
            yAxis = NormalCalc.GetYAxis(workPlane)
            ' Only the second plane's x axis is normalized before the plane is rebuilt; the first
            ' plane uses its axis as read.
            VectorNormalizer.Apply(xAxis)
            BottomPlaneSetter2.SetPlane(Me, New Plane(PointFactory2.GetOrigin(workPlane), xAxis, yAxis))
            ' Rebuilds the stored point with its Y coordinate negated and X and Z kept, a mirror
            ' across the XZ plane: a point at (2, 3, 5) is stored as (2, -3, 5). The source point
            ' is read three times, once per coordinate.
            BottomPointSetter.SetPoint(Me, New Point3d(PointXReader2.GetX(SingletonHolder217.GetPoint(Me)), -PointYReader2.GetY(SingletonHolder217.GetPoint(Me)), CoordinateZ.GetZ(SingletonHolder217.GetPoint(Me))))

            ' The SubD step runs only when the flag is set and a SubD is stored; otherwise the
            ' SubD is left as it was.
            If SingletonHolder218.GetFlag(Me) And BottomSubDReader.GetSubD(Me) IsNot Nothing Then
                ' One attributes object is reused for both additions, so only its name changes
                ' between the surface and the SubD.
                attributes = New ObjectAttributes()
                ' The temporary surface is a plane surface whose origin, normal and extents come
                ' from the shared number table; both intervals use the same pair of values, so the
                ' two directions get equal extents.
                cutSurface = New PlaneSurface(New Plane(New Point3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(13)), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(21), DataTables.GetDouble(13))), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)), New Interval(DataTables.GetDouble(11), DataTables.GetDouble(12)))
                AttributeNameSetter.SetName(attributes, StringTable.GetString(79398))
                ' The surface and the SubD must both be in the document before the script runs,
                ' because the command works on document objects, not on the in-memory SubD.
                surfaceId = SingletonSlot020.AddSurface(DocumentAccess2.GetObjects(a), cutSurface, attributes)
                AttributeNameSetter.SetName(attributes, StringTable.GetString(79413))
                subDId = SubDObjectAdder.AddSubD(DocumentAccess2.GetObjects(a), BottomSubDReader.GetSubD(Me), attributes)
                ' The command's result is not returned; the next line takes the document's most
                ' recently added object as that result, so nothing else may be added between these
                ' two lines.
                CommandPrompt2.RunScript(StringTable.GetString(79516), False)
                resultId = ObjectIdGetter.GetId(DocumentObjectLookup.GetMostRecent(DocumentAccess2.GetObjects(a)))
                ' If the newest object is not a SubD, TryCast yields Nothing and that is what gets
                ' stored.
                BottomSubDSetter.SetSubD(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), resultId)), SubD))
                ' All three temporary objects (the added SubD, the command result and the cut
                ' surface) are removed, so the document ends up without them; the geometry kept is
                ' the copy stored on the line above.
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(a), subDId, True)
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(a), resultId, True)
                ObjectAddOperator.Delete(DocumentAccess2.GetObjects(a), surfaceId, True)
            End If

            ' Reflection lists the properties of this object's own runtime type, and each one is
            ' read through a late-bound Get call by name.
            properties = PropertyReader.GetProperties(FormNameReader.GetTypeOf(Me))
            For Each prop As PropertyInfo In properties
                value = MemberInvoker.Invoke(Me, MemberResolver.GetName(prop), CallType.Get, New Object() {})

                ' Each value is tested against every supported geometry type in turn; a value that
                ' matches none of them is left untouched, and a matching one is transformed and
                ' written back through a late-bound Set.
                curve = TryCast(value, NurbsCurve)
                If curve IsNot Nothing Then
                    BrepEditor.ApplyTransform(curve, xform)
                    MemberInvoker.Invoke(Me, MemberResolver.GetName(prop), CallType.Set, New Object() {curve})
                End If

                curveList = EmptyBrepSource.Create()
                ' The TryCast decides the branch: when the property is not a List(Of NurbsCurve),
                ' curveList becomes Nothing and the block is skipped.
                curveList = TryCast(value, List(Of NurbsCurve))
                If curveList IsNot Nothing Then
                    ' Every curve in the list is transformed in place, and then the same list
                    ' instance is assigned back to the property.
                    For Each item As NurbsCurve In curveList
                        BrepEditor.ApplyTransform(item, xform)
                    Next
                    MemberInvoker.Invoke(Me, MemberResolver.GetName(prop), CallType.Set, New Object() {curveList})
                End If

                surface = TryCast(value, NurbsSurface)
                If surface IsNot Nothing Then
                    BrepEditor.ApplyTransform(surface, xform)
                    MemberInvoker.Invoke(Me, MemberResolver.GetName(prop), CallType.Set, New Object() {surface})
                End If

                ' A Brep property is treated the same way as a single curve or surface: transform,
                ' then set back by name.
                solid = TryCast(value, Brep)
                If solid IsNot Nothing Then
                    BrepEditor.ApplyTransform(solid, xform)
                    MemberInvoker.Invoke(Me, MemberResolver.GetName(prop), CallType.Set, New Object() {solid})
                End If

                ' Linear, radial and angular dimensions are each handled by their own type test,
                ' so a dimension property is transformed once, under its own type.
                linear = TryCast(value, LinearDimension)
                If linear IsNot Nothing Then
                    BrepEditor.ApplyTransform(linear, xform)
                    MemberInvoker.Invoke(Me, MemberResolver.GetName(prop), CallType.Set, New Object() {linear})
                End If

                radial = TryCast(value, RadialDimension)
                If radial IsNot Nothing Then
                    BrepEditor.ApplyTransform(radial, xform)
                    MemberInvoker.Invoke(Me, MemberResolver.GetName(prop), CallType.Set, New Object() {radial})
                End If

                angular = TryCast(value, AngularDimension)
                If angular IsNot Nothing Then
                    BrepEditor.ApplyTransform(angular, xform)
                    MemberInvoker.Invoke(Me, MemberResolver.GetName(prop), CallType.Set, New Object() {angular})
                End If
            Next
        End If
        ' True is returned whether or not the guard at the top passed.
        Return True
    End Function

    ''' <summary>
    ''' Runs at most one of four handlers, and only when the shared Bottom's kind is one of four
    ''' table values.
    ''' </summary>
    Friend Function ApplyObjectKindRules(a As RhinoDoc) As Object
        Dim b As Bottom = Nothing
        ' The kind is read from the Bottom held by the shared instance, not from Me, while the
        ' chosen handler is run on Me.
        b = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())
        ' Four kind values qualify; any other kind skips the settings check entirely.
        If CurveKind.GetKind(b) = DataTables.GetDouble(13) Or CurveKind.GetKind(b) = DataTables.GetDouble(21) Or CurveKind.GetKind(b) = DataTables.GetDouble(1) Or CurveKind.GetKind(b) = DataTables.GetDouble(58) Then
            ' The resolved settings key is compared with four strings in order, and only the first
            ' match runs; when no string matches, nothing runs. The function still returns True.
            If KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(79366)) Then
                SingletonHolder219.Run(Me, a)
            ElseIf KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(79377)) Then
                SingletonHolder220.Run(Me, a)
            ElseIf KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(79469)) Then
                SingletonHolder221.Run(Me, a)
            ElseIf KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), StringTable.GetString(79486)) Then
                SingletonHolder222.Run(Me, a)
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Looks up stored dimension ids in the document and refreshes the numbers derived from them.
    ''' The work is split into blocks, each gated by a settings flag and wrapped in its own Try.
    ''' </summary>
    Friend Function ImportDimensionsFromDocument(a As RhinoDoc) As Object
        Dim result As Object = Nothing
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' The Catch is empty, so a failure partway through stops only the rest of this block.
        ' Values already stored stay in place, and the later blocks still run.
        If SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                ' Each pair of lines finds an object by a stored id, keeps it only if it is a
                ' LinearDimension (otherwise TryCast stores Nothing), then converts that
                ' dimension's value and stores the number.
                SingletonHolder006.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder223.GetId(Me))), LinearDimension))
                BottomValueSetter01.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder007.GetDimension(Me))))
                SingletonHolder009.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder224.GetId(Me))), LinearDimension))
                BottomValueSetter02.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder010.GetDimension(Me))))
                SingletonHolder021.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder225.GetId(Me))), LinearDimension))
                BottomValueSetter03.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder022.GetDimension(Me))))
                SingletonHolder023.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder226.GetId(Me))), LinearDimension))
                BottomValueSetter04.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder024.GetDimension(Me))))
                SingletonHolder025.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder227.GetId(Me))), LinearDimension))
                BottomValueSetter05.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder026.GetDimension(Me))))
                SingletonHolder027.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder228.GetId(Me))), LinearDimension))
                BottomValueSetter06.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder028.GetDimension(Me))))
                SingletonHolder029.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder229.GetId(Me))), LinearDimension))
                BottomValueSetter07.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder030.GetDimension(Me))))
                ' The next four dimensions are refreshed only for this one kind value.
                If ObjectTypeReaderAlt.GetKind(Me) = DataTables.GetDouble(21) Then
                    SingletonHolder011.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder230.GetId(Me))), LinearDimension))
                    BottomValueSetter08.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder012.GetDimension(Me))))
                    SingletonHolder013.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder231.GetId(Me))), LinearDimension))
                    BottomValueSetter09.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder014.GetDimension(Me))))
                    SingletonHolder015.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder232.GetId(Me))), LinearDimension))
                    BottomValueSetter10.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder016.GetDimension(Me))))
                    SingletonHolder017.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder233.GetId(Me))), LinearDimension))
                    BottomValueSetter11.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder018.GetDimension(Me))))
                End If
                ' VB's And binds tighter than Or, so this reads as "kind equals the first value,
                ' or (kind equals the second value and the flag is set)".
                If BottomKinds.GetKind(Me) = DataTables.GetDouble(1) Or BottomKinds.GetKind(Me) = DataTables.GetDouble(58) And ObjectFlagChecker.IsSet(Me) Then
                    SingletonHolder019.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder234.GetId(Me))), LinearDimension))
                    BottomValueSetter12.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder020.GetDimension(Me))))
                End If
            Catch ex As Exception
            End Try
        End If
        ' This block tests the same settings flag as the first one, so the two run together or not
        ' at all; they are separate only in having separate Try blocks.
        If SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                ' Four of the dimensions in this block depend on the kind, while the four after
                ' the If are refreshed for every kind.
                If ObjectTypeReaderAlt.GetKind(Me) = DataTables.GetDouble(13) Then
                    SingletonHolder031.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder235.GetId(Me))), LinearDimension))
                    BottomValueSetter13.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder032.GetDimension(Me))))
                    SingletonHolder033.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder236.GetId(Me))), LinearDimension))
                    BottomValueSetter14.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder034.GetDimension(Me))))
                    SingletonHolder038.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder237.GetId(Me))), LinearDimension))
                    BottomValueSetter15.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder039.GetDimension(Me))))
                    SingletonHolder040.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder238.GetId(Me))), LinearDimension))
                    BottomValueSetter16.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder041.GetDimension(Me))))
                End If
                SingletonHolder045.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder239.GetId(Me))), LinearDimension))
                BottomValueSetter17.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder046.GetDimension(Me))))
                SingletonHolder047.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder240.GetId(Me))), LinearDimension))
                BottomValueSetter18.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder048.GetDimension(Me))))
                SingletonHolder052.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder241.GetId(Me))), LinearDimension))
                BottomValueSetter19.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder053.GetDimension(Me))))
                SingletonHolder054.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder242.GetId(Me))), LinearDimension))
                BottomValueSetter20.SetValue(Me, SingletonSlot057.Convert(ObjectIdResolver.GetValue(SingletonHolder055.GetDimension(Me))))
            Catch ex As Exception
            End Try
        End If
        ' Radial dimensions are looked up here; an object that is not a RadialDimension is stored
        ' as Nothing.
        If SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                SingletonHolder067.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder243.GetId(Me))), RadialDimension))
                ' Each radial value is combined with a value already held on this object, so the
                ' result depends on that stored value being current when this block runs.
                BottomValueSetter21.SetValue(Me, SingletonSlot069.Combine(ObjectIdResolver.GetValue(SingletonHolder068.GetDimension(Me)), BottomValueReader01.GetValue(Me)))
                SingletonHolder065.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder244.GetId(Me))), RadialDimension))
                BottomValueSetter22.SetValue(Me, SingletonSlot069.Combine(ObjectIdResolver.GetValue(SingletonHolder066.GetDimension(Me)), BottomValueReader02.GetValue(Me)))
                SingletonHolder063.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder245.GetId(Me))), RadialDimension))
                BottomValueSetter23.SetValue(Me, SingletonSlot069.Combine(ObjectIdResolver.GetValue(SingletonHolder064.GetDimension(Me)), BottomValueReader03.GetValue(Me)))
            Catch ex As Exception
            End Try
        End If
        ' Under its own flag, two more radial dimensions are refreshed, only for one kind value,
        ' and they use a different converter from the linear ones.
        If SingletonSlot071.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
                If ObjectTypeReaderAlt.GetKind(Me) = DataTables.GetDouble(21) Then
                    SingletonHolder059.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder246.GetId(Me))), RadialDimension))
                    BottomValueSetter24.SetValue(Me, ValueConverter2.Convert(ObjectIdResolver.GetValue(SingletonHolder060.GetDimension(Me))))
                    SingletonHolder061.SetDimension(Me, TryCast(DimensionCaster.GetGeometry(DimensionFactory2.FindId(DocumentAccess2.GetObjects(a), SingletonHolder247.GetId(Me))), RadialDimension))
                    BottomValueSetter25.SetValue(Me, ValueConverter2.Convert(ObjectIdResolver.GetValue(SingletonHolder062.GetDimension(Me))))
                End If
            Catch ex As Exception
            End Try
        End If
        If SingletonSlot072.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) = True Then
            Try
            Catch ex As Exception
            End Try
        End If
        ' result is never assigned, so the function returns Nothing.
        Return result
    End Function

End Class
