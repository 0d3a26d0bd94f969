' Adds a fixed sequence of objects for an Insert instance to a Rhino document, then runs follow-up
' apply routines chosen by the current settings. AddDocumentObjects reuses one late-bound
' attributes wrapper, setting a member on it before each add. It stores each returned id in a slot
' on Me or on the shared state read through SingletonHolder456. Flags on that state and on the
' settings decide which shapes, curves, outline parts or contours are added, trimmed or only
' previewed. ApplyLayerFilters checks the settings' key list and calls one apply routine per
' matching key. It repeats the SingletonHolder519 comparison that also gates one add in
' AddDocumentObjects.
Imports System.Drawing
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry

Partial Public Class Insert

    ''' <summary>
    ''' Work runs in a fixed order: first the unconditional and state-gated objects. Then, unless
    ''' IsReload is set or the display check stops it, come the cutter construction, the refresh of
    ''' the shared state's shapes or curves, and finally either the outline objects or the contour.
    ''' Every return path evaluates the same expression, NumericConstants.GetInt(2) &lt;&gt; 0, so
    ''' the result never tells the caller which path ran.
    ''' </summary>
    Friend Function AddDocumentObjects(doc As RhinoDoc, IsReload As Boolean) As Boolean
        ConsoleOutput.WriteLine(StringTable.GetString(68230))
        ' current is fetched once and then changed later through its writers and slots: upper and
        ' lower shapes, outer and inner ids, and the cutter Brep.
        Dim current As Last = SingletonHolder456.GetLast(SingletonHolder455.Instance())
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.Instance())
        ' One wrapped attributes object serves every add up to the reload check. Before each add a
        ' single member is set on it by late binding, so each add receives the value set just
        ' before it rather than newly built attributes.
        Dim attributes As Object = DynamicValueHelper.Wrap(ObjectAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.Instance())))
        Dim memberArgs As Object()

        memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
        memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68342)
        ' SetMember writes memberArgs into the member named by string 68349 on the wrapped
        ' attributes. That member name is reused by each add until the ConditionCheck block, whose
        ' second add sets a different member.
        ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
        ' The id returned by ObjectFactory.Add is kept in its own slot on Me so later code can
        ' find this object. The six adds that follow repeat the pattern with other sources and
        ' member values.
        SingletonSlot174.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), ShapeSource01.Get(Me), CType(attributes, ObjectAttributes)))

        memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
        memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68302)
        ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
        SingletonSlot175.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), ShapeSource02.Get(Me), CType(attributes, ObjectAttributes)))

        memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
        memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68293)
        ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
        SingletonSlot176.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), ShapeSource03.Get(Me), CType(attributes, ObjectAttributes)))

        memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
        memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68304)
        ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
        SingletonSlot177.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), ShapeSource04.Get(Me), CType(attributes, ObjectAttributes)))

        memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
        memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68308)
        ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
        SingletonSlot178.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), ShapeSource05.Get(Me), CType(attributes, ObjectAttributes)))

        memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
        memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68137)
        ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
        SingletonSlot179.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), DocumentSource.Get(Me), CType(attributes, ObjectAttributes)))

        memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
        memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68130)
        ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
        SingletonSlot180.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), ShapeSource06.Get(Me), CType(attributes, ObjectAttributes)))

        ' This add depends on how the value read from the shared state through SingletonHolder519
        ' compares with NumericConstants.GetDouble(48). ApplyLayerFilters guards one of its apply
        ' calls with the identical test.
        If If(SingletonHolder519.GetValue(SingletonHolder456.GetLast(SingletonHolder455.Instance())) = NumericConstants.GetDouble(48), 1, 0) = NumericConstants.GetInt(0) Then
            memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
            memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68135)
            ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
            SingletonSlot181.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), ShapeSource07.Get(Me), CType(attributes, ObjectAttributes)))
        End If

        ' This add is gated on the option flag read through OptionFlagReader. When the gate is not
        ' passed, SingletonSlot182 on Me keeps whatever it held before.
        If If(OptionFlagReader.IsSet(SingletonHolder457.GetOptions(SingletonHolder455.Instance())), 1, 0) = NumericConstants.GetInt(0) Then
            memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
            memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68146)
            ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
            SingletonSlot182.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), ShapeSource08.Get(Me), CType(attributes, ObjectAttributes)))
        End If

        memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
        memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68105)
        ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
        SingletonSlot183.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), ShapeSource09.Get(Me), CType(attributes, ObjectAttributes)))

        memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
        memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68109)
        ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
        SingletonSlot184.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), ShapeSource10.Get(Me), CType(attributes, ObjectAttributes)))

        ' Both adds here depend on ConditionCheck. The second one sets member 68204 instead of
        ' 68349, so after this block the wrapper carries changes to both members.
        If ConditionCheck.IsMet(SingletonHolder456.GetLast(SingletonHolder455.Instance())) Then
            memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
            memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68127)
            ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68349), memberArgs, Nothing, Nothing)
            SingletonSlot186.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), SingletonSlot185.Get(Me), CType(attributes, ObjectAttributes)))

            memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
            memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(68193)
            ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68204), memberArgs, Nothing, Nothing)
            SingletonSlot187.Store(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), AnnotationIdProvider.Get(Me), CType(attributes, ObjectAttributes)))
        End If

        ' A reload returns here, before the cutter, shape refresh and outline steps, so only the
        ' objects above are added.
        If IsReload Then
            Return NumericConstants.GetInt(2) <> 0
        ElseIf If(DisplayFlagReader.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), 1, 0) = NumericConstants.GetInt(0) Then
            Return NumericConstants.GetInt(2) <> 0
        Else
            ' From here on, adds use a fresh wrapper built by AttributeBuilder and set member
            ' 68204. Values set on the earlier wrapper do not carry over.
            attributes = DynamicValueHelper.Wrap(AttributeBuilder.Build(SingletonHolder476.GetSettings(SingletonHolder455.Instance())))

            ' The cutter is built only when CurveMeasurer reports the shared state as active. The
            ' same test later decides whether shapes are trimmed against it.
            If CurveMeasurer.IsActive(current) Then
                Dim direction As Vector3d = CurveTangentReader.Get(PathCurveSource.Get(Me))
                ' The curve tangent is rotated by the angle kept in SingletonSlot188, about the
                ' vector from UnitVectorProvider, before it is measured against the X axis.
                VectorMath.Rotate(direction, SingletonSlot188.Get(current), UnitVectorProvider.Get())
                Dim angle As Double = AngleCalculator.Between(DefaultPlaneFactory.GetXAxis(), direction)
                ' An angle between two vectors carries no side. Comparing the Y component with
                ' NumericConstants.GetDouble(13) negates it, so the sign records which side of the
                ' X axis the direction falls on.
                If VectorAxisClassifierC.GetY(direction) < NumericConstants.GetDouble(13) Then angle = -angle
                ' The end point comes from passing the curve's length minus the offset from
                ' AreaCalculator to CurveParameterPoint.PointAt.
                Dim endPoint As Point3d = CurveParameterPoint.PointAt(PathCurveSource.Get(Me), CurveLengthCalculator.GetLength(PathCurveSource.Get(Me)) - AreaCalculator.GetOffset(current))
                ' Only the X coordinate of the end point is kept, and Y and Z both come from
                ' NumericConstants.GetDouble(11). The box origin therefore lies on a line parallel
                ' to the X axis.
                Dim origin As New Point3d(PointXReader2.GetX(endPoint), NumericConstants.GetDouble(11), NumericConstants.GetDouble(11))
                Dim boxPlane As New Plane(origin, DefaultPlaneFactory.GetXAxis(), UnitVectorProvider.Get())
                ' All three intervals are identical, so the box has equal extents along the
                ' plane's two axes and its normal.
                Dim cutterBox As New Box(boxPlane,
                                         New Interval(NumericConstants.GetDouble(13), NumericConstants.GetDouble(34)),
                                         New Interval(NumericConstants.GetDouble(13), NumericConstants.GetDouble(34)),
                                         New Interval(NumericConstants.GetDouble(13), NumericConstants.GetDouble(34)))
                ' The box is converted to a Brep and stored on the shared state, where it stays
                ' for the trimming steps below.
                SingletonSlot189.Store(current, BoxBrepConverter.ToBrep(cutterBox))
                ' The Brep held in SingletonSlot190 is rotated by the negated angle about the
                ' UnitVectorProvider axis through endPoint. That same slot is the cutter in each
                ' trim that follows.
                RotationHelper.Rotate(SingletonSlot190.Get(current), -angle, UnitVectorProvider.Get(), endPoint)
            End If

            ' Shapes or curves on the shared state are refreshed only when FlagSettingsReader is
            ' set. SubDEnabledCheck chooses between the upper/lower Brep pair and the outer/inner
            ' curve pair. CurveClassifier then picks one side of that pair.
            If FlagSettingsReader.IsSet(current) Then
                If If(SubDEnabledCheck.IsEnabled(current), 1, 0) = NumericConstants.GetInt(0) Then
                    If If(CurveClassifier.Check(current), 1, 0) = NumericConstants.GetInt(0) Then
                        ' The stored id of the upper shape goes to ObjectAddOperator.Run before
                        ' the shape is trimmed and added again. The new id from MeshBuilder.Add
                        ' then replaces it.
                        ObjectAddOperator.Run(DocumentAccess2.GetObjects(doc), UpperShapeIdReader.Get(current), NumericConstants.GetInt(2) <> 0)
                        If CurveMeasurer.IsActive(current) Then
                            ' The shape is differenced with the rotated cutter at tolerance
                            ' NumericConstants.GetDouble(16). A null result leaves the shape as it
                            ' was; otherwise only the first piece is kept, after BrepCleaner.
                            Dim trimmed As Brep() = BrepDifference.Compute(UpperShapeReader.Get(current), SingletonSlot190.Get(current), NumericConstants.GetDouble(16))
                            If trimmed IsNot Nothing Then UpperShapeWriter.Set(current, BrepCleaner.Clean(trimmed(NumericConstants.GetInt(0))))
                        End If
                        UpperShapeIdWriter.Set(current, MeshBuilder.Add(DocumentAccess2.GetObjects(doc), UpperShapeReader.Get(current), CType(DefaultAttributesReader.Get(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), ObjectAttributes)))
                    Else
                        ' This mirrors the upper branch for the lower shape, with its own id,
                        ' reader and writer.
                        ObjectAddOperator.Run(DocumentAccess2.GetObjects(doc), LowerShapeIdReader.Get(current), NumericConstants.GetInt(2) <> 0)
                        If CurveMeasurer.IsActive(current) Then
                            Dim trimmed As Brep() = BrepDifference.Compute(LowerShapeReader.Get(current), SingletonSlot190.Get(current), NumericConstants.GetDouble(16))
                            If trimmed IsNot Nothing Then LowerShapeWriter.Set(current, BrepCleaner.Clean(trimmed(NumericConstants.GetInt(0))))
                        End If
                        LowerShapeIdWriter.Set(current, MeshBuilder.Add(DocumentAccess2.GetObjects(doc), LowerShapeReader.Get(current), CType(DefaultAttributesReader.Get(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), ObjectAttributes)))
                    End If
                Else
                    If If(CurveClassifier.Check(current), 1, 0) = NumericConstants.GetInt(0) Then
                        ' The outer or inner id is passed to ObjectAddOperator.Run here. In the
                        ' branch without a cutter it is passed once more before the curve is added
                        ' again.
                        ObjectAddOperator.Run(DocumentAccess2.GetObjects(doc), OuterIdReader.Get(current), NumericConstants.GetInt(2) <> 0)
                    Else
                        ObjectAddOperator.Run(DocumentAccess2.GetObjects(doc), InnerIdReader.Get(current), NumericConstants.GetInt(2) <> 0)
                    End If

                    If CurveMeasurer.IsActive(current) Then
                        Dim newAttributes As ObjectAttributes = New ObjectAttributes()
                        newAttributes = CType(DefaultAttributesReader.Get(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), ObjectAttributes)

                        If If(CurveClassifier.Check(current), 1, 0) = NumericConstants.GetInt(0) Then
                            AttributeNameSetter.SetName(newAttributes, StringTable.GetString(68213))
                            Dim curveId As Guid = CurveAdder.Add(DocumentAccess2.GetObjects(doc), OuterCurveReader.Get(current), newAttributes)
                            ' The curve is added before the command runs, and the command's output
                            ' is read as the newest object in the table. Nothing may be added
                            ' between the command and that lookup.
                            CommandPrompt2.Run(StringTable.GetString(68177), NumericConstants.GetInt(0) <> 0)
                            Dim createdId As Guid = ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc)))
                            ' TryCast means a non-Brep geometry stores Nothing in
                            ' SingletonSlot191. The new object's id is then passed to
                            ' ObjectAddOperator.Run.
                            SingletonSlot191.Store(current, TryCast(DimensionCaster.ToGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), createdId)), Brep))
                            ObjectAddOperator.Run(DocumentAccess2.GetObjects(doc), createdId, NumericConstants.GetInt(2) <> 0)
                            ' The Brep read from SingletonSlot192 is trimmed with the cutter. When
                            ' the result is not null, the cleaned first piece is stored in
                            ' SingletonSlot191.
                            Dim trimmed As Brep() = BrepDifference.Compute(SingletonSlot192.Get(current), SingletonSlot190.Get(current), NumericConstants.GetDouble(16))
                            If trimmed IsNot Nothing Then SingletonSlot191.Store(current, BrepCleaner.Clean(trimmed(NumericConstants.GetInt(0))))
                            ' Either ObjectTypeChecks or the option flag named by string 68091
                            ' commits the geometry to the document. Otherwise it is only drawn
                            ' through the preview conduit and no id is written. Or does not
                            ' short-circuit, so the option lookup runs even when the first test
                            ' passes.
                            If ObjectTypeChecks.IsSet(current) Or SingletonHolder574.GetFlag(SingletonHolder573.GetOptions(SingletonHolder455.Instance()), StringTable.GetString(68091), NumericConstants.GetInt(0) <> 0) <> NumericConstants.GetInt(0) Then
                                OuterIdWriter.Set(current, MeshBuilder.Add(DocumentAccess2.GetObjects(doc), SingletonSlot192.Get(current), newAttributes))
                            Else
                                ' The preview gets a default Color value and the label from string
                                ' 68080, which every preview call in the shape refresh shares.
                                SingletonSlot193.Show(PreviewModule.PreviewConduit, SingletonSlot192.Get(current), StringTable.GetString(68080), New Color())
                            End If
                        Else
                            ' This is the inner counterpart of the outer path, with its own name
                            ' string, command string and slots 194 and 195.
                            AttributeNameSetter.SetName(newAttributes, StringTable.GetString(68085))
                            Dim curveId As Guid = CurveAdder.Add(DocumentAccess2.GetObjects(doc), InnerCurveReader.Get(current), newAttributes)
                            CommandPrompt2.Run(StringTable.GetString(68055), NumericConstants.GetInt(0) <> 0)
                            Dim createdId As Guid = ObjectIdGetter.GetId(DocumentObjectLookup.MostRecent(DocumentAccess2.GetObjects(doc)))
                            SingletonSlot194.Store(current, TryCast(DimensionCaster.ToGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), createdId)), Brep))
                            ObjectAddOperator.Run(DocumentAccess2.GetObjects(doc), createdId, NumericConstants.GetInt(2) <> 0)
                            Dim trimmed As Brep() = BrepDifference.Compute(SingletonSlot195.Get(current), SingletonSlot190.Get(current), NumericConstants.GetDouble(16))
                            If trimmed IsNot Nothing Then SingletonSlot194.Store(current, BrepCleaner.Clean(trimmed(NumericConstants.GetInt(0))))
                            If ObjectTypeChecks.IsSet(current) Or SingletonHolder574.GetFlag(SingletonHolder573.GetOptions(SingletonHolder455.Instance()), StringTable.GetString(68091), NumericConstants.GetInt(0) <> 0) <> NumericConstants.GetInt(0) Then
                                InnerIdWriter.Set(current, MeshBuilder.Add(DocumentAccess2.GetObjects(doc), SingletonSlot195.Get(current), newAttributes))
                            Else
                                SingletonSlot193.Show(PreviewModule.PreviewConduit, SingletonSlot195.Get(current), StringTable.GetString(68080), New Color())
                            End If
                        End If
                    Else
                        If If(CurveClassifier.Check(current), 1, 0) = NumericConstants.GetInt(0) Then
                            ObjectAddOperator.Run(DocumentAccess2.GetObjects(doc), OuterIdReader.Get(current), NumericConstants.GetInt(2) <> 0)
                            ' Without a cutter, the curve itself is added with default attributes,
                            ' or wrapped as geometry for the preview when the commit test fails.
                            If ObjectTypeChecks.IsSet(current) Or SingletonHolder574.GetFlag(SingletonHolder573.GetOptions(SingletonHolder455.Instance()), StringTable.GetString(68091), NumericConstants.GetInt(0) <> 0) <> NumericConstants.GetInt(0) Then
                                OuterIdWriter.Set(current, CurveAdder.Add(DocumentAccess2.GetObjects(doc), OuterCurveReader.Get(current), CType(DefaultAttributesReader.Get(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), ObjectAttributes)))
                            Else
                                SingletonSlot193.Show(PreviewModule.PreviewConduit, CurveGeometryWrapper.Wrap(OuterCurveReader.Get(current)), StringTable.GetString(68080), New Color())
                            End If
                        Else
                            ObjectAddOperator.Run(DocumentAccess2.GetObjects(doc), InnerIdReader.Get(current), NumericConstants.GetInt(2) <> 0)
                            If ObjectTypeChecks.IsSet(current) Or SingletonHolder574.GetFlag(SingletonHolder573.GetOptions(SingletonHolder455.Instance()), StringTable.GetString(68091), NumericConstants.GetInt(0) <> 0) <> NumericConstants.GetInt(0) Then
                                InnerIdWriter.Set(current, CurveAdder.Add(DocumentAccess2.GetObjects(doc), InnerCurveReader.Get(current), CType(DefaultAttributesReader.Get(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), ObjectAttributes)))
                            Else
                                SingletonSlot193.Show(PreviewModule.PreviewConduit, CurveGeometryWrapper.Wrap(InnerCurveReader.Get(current)), StringTable.GetString(68080), New Color())
                            End If
                        End If
                    End If
                End If
            End If

            ' With the reload flag set in the settings, the outline and its parts are added and
            ' the method returns without touching the contour.
            If ReloadFlagReader.IsSet(SingletonHolder476.GetSettings(SingletonHolder455.Instance())) Then
                memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
                memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(67967)
                ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68204), memberArgs, Nothing, Nothing)
                ' The outline is added after member 68204 is set from string 67967, and its id is
                ' written on Me.
                OutlineIdWriter.Set(Me, MeshBuilder.Add(DocumentAccess2.GetObjects(doc), OutlineSource.Get(Me), CType(attributes, ObjectAttributes)))
                If OutlinePartsSource.Get(Me) IsNot Nothing Then
                    SingletonSlot196.Store(Me, GuidListFactory.Create())
                    ' The loop's start, bound and step all come from NumericConstants, and the
                    ' bound is the Brep count minus NumericConstants.GetInt(2). Each visited part
                    ' is added and its id appended to the list read from SingletonSlot197.
                    Dim lastIndex As Integer = BrepCounter.Count(OutlinePartsSource.Get(Me)) - NumericConstants.GetInt(2)
                    For partIndex As Integer = NumericConstants.GetInt(0) To lastIndex Step NumericConstants.GetInt(2)
                        memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
                        ' Each part's member value is string 67914 followed by the formatted loop
                        ' index, so parts differ by that suffix.
                        memberArgs(NumericConstants.GetInt(0)) = TextFormatter3.Concat(StringTable.GetString(67914), IntFormatter.Format(partIndex))
                        ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68204), memberArgs, Nothing, Nothing)
                        GuidListAdder.Add(SingletonSlot197.Get(Me), MeshBuilder.Add(DocumentAccess2.GetObjects(doc), BrepItemPicker.Item(OutlinePartsSource.Get(Me), partIndex), CType(attributes, ObjectAttributes)))
                    Next
                End If
                Return NumericConstants.GetInt(2) <> 0
            Else
                ' The contour is handled only when the shared state's flag and the reload flag
                ' both fail their checks. And evaluates both operands, and the settings tested
                ' here are the ones fetched at the start of the method.
                If If(FlagSettingsReader.IsSet(current), 1, 0) = NumericConstants.GetInt(0) And If(ReloadFlagReader.IsSet(settings), 1, 0) = NumericConstants.GetInt(0) Then
                    memberArgs = New Object(NumericConstants.GetInt(2) - 1) {}
                    memberArgs(NumericConstants.GetInt(0)) = StringTable.GetString(67907)
                    ComCommandInvoker.SetMember(attributes, Nothing, StringTable.GetString(68204), memberArgs, Nothing, Nothing)
                    If If(SubDEnabledCheck.IsEnabled(current), 1, 0) = NumericConstants.GetInt(0) Then
                        ' Width and length are each compared with NumericConstants.GetDouble(13),
                        ' and each 1/0 outcome is matched against NumericConstants.GetInt(0). If
                        ' either matches, or ShapeFlagReader is set, the single ContourSource Brep
                        ' is used; otherwise BrepSelector2 picks one from the contour list.
                        If If(WidthReader.Get(Me) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0) Or If(LengthReader.Get(Me) = NumericConstants.GetDouble(13), 1, 0) = NumericConstants.GetInt(0) Or ShapeFlagReader.IsSet(Me) Then
                            ' This is the same commit-or-preview test as in the shape refresh.
                            ' Committed geometry stores its id in SingletonSlot198, while
                            ' preview-only geometry leaves that slot unchanged.
                            If ObjectTypeChecks.IsSet(current) Or SingletonHolder574.GetFlag(SingletonHolder573.GetOptions(SingletonHolder455.Instance()), StringTable.GetString(68091), NumericConstants.GetInt(0) <> 0) <> NumericConstants.GetInt(0) Then
                                SingletonSlot198.Store(Me, MeshBuilder.Add(DocumentAccess2.GetObjects(doc), ContourSource.Get(Me), CType(attributes, ObjectAttributes)))
                            Else
                                SingletonSlot193.Show(PreviewModule.PreviewConduit, ContourSource.Get(Me), StringTable.GetString(67929), New Color())
                            End If
                        Else
                            If ObjectTypeChecks.IsSet(current) Or SingletonHolder574.GetFlag(SingletonHolder573.GetOptions(SingletonHolder455.Instance()), StringTable.GetString(68091), NumericConstants.GetInt(0) <> 0) <> NumericConstants.GetInt(0) Then
                                SingletonSlot198.Store(Me, MeshBuilder.Add(DocumentAccess2.GetObjects(doc), BrepSelector2.Select(ContourListSource.Get(Me)), CType(attributes, ObjectAttributes)))
                            Else
                                SingletonSlot193.Show(PreviewModule.PreviewConduit, BrepSelector2.Select(ContourListSource.Get(Me)), StringTable.GetString(67929), New Color())
                            End If
                        End If
                    Else
                        ' With SubD enabled the contour is a curve. It is stored in
                        ' SingletonSlot199 when committed, or wrapped as geometry for the preview
                        ' otherwise.
                        If ObjectTypeChecks.IsSet(current) Or SingletonHolder574.GetFlag(SingletonHolder573.GetOptions(SingletonHolder455.Instance()), StringTable.GetString(68091), NumericConstants.GetInt(0) <> 0) <> NumericConstants.GetInt(0) Then
                            SingletonSlot199.Store(Me, CurveAdder.Add(DocumentAccess2.GetObjects(doc), ContourCurveSource.Get(Me), CType(attributes, ObjectAttributes)))
                        Else
                            SingletonSlot193.Show(PreviewModule.PreviewConduit, CurveGeometryWrapper.Wrap(ContourCurveSource.Get(Me)), StringTable.GetString(67929), New Color())
                        End If
                    End If
                End If
                Return NumericConstants.GetInt(2) <> 0
            End If
        End If
    End Function

    ''' <summary>
    ''' One apply routine runs for each key found in the settings' key list, each receiving
    ''' NumericConstants.GetInt(0) &lt;&gt; 0. The checks are independent, so any number of routines
    ''' may run, in this order.
    ''' </summary>
    Friend Function ApplyLayerFilters(doc As RhinoDoc) As Boolean
        ' ObjectKindResolver.GetKeys is evaluated afresh for each check, so a later test reads the
        ' settings as they stand after the earlier apply calls.
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67573)) Then
            SingletonSlot200.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67520)) Then
            SingletonSlot201.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67551)) Then
            SingletonSlot202.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67539)) Then
            SingletonSlot203.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67540)) Then
            SingletonSlot204.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67369)) Then
            SingletonSlot205.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        ' This is the same comparison that gates the matching add in AddDocumentObjects. When it
        ' blocks, key 67362 is never looked up.
        If If(SingletonHolder519.GetValue(SingletonHolder456.GetLast(SingletonHolder455.Instance())) = NumericConstants.GetDouble(48), 1, 0) = NumericConstants.GetInt(0) Then
            If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67362)) Then
                SingletonSlot206.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
            End If
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67385)) Then
            SingletonSlot207.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67380)) Then
            SingletonSlot208.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67336)) Then
            SingletonSlot209.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67354)) Then
            SingletonSlot210.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        If KeyMatcher.Contains(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), StringTable.GetString(67435)) Then
            SingletonSlot211.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
        End If
        ' The final routine needs a combined condition: an equality test on the value read by
        ' ElementReader, and a key count above NumericConstants.GetInt(2).
        If DocumentStateChecker.ToBoolean(ConditionBuilder.Combine(ValueAdapter.AreEqual(ElementReader.Read(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), NumericConstants.GetInt(0) <> 0, NumericConstants.GetInt(0) <> 0), CountReader.Count(ObjectKindResolver.GetKeys(SingletonHolder476.GetSettings(SingletonHolder455.Instance()))) > NumericConstants.GetInt(2))) Then
            ' The two branches differ only in the boolean passed to SingletonSlot212.Apply, and
            ' the flag read by ExtendedFlagReader picks which one.
            If FlagEvaluator.AreEqual(ExtendedFlagReader.Read(SingletonHolder476.GetSettings(SingletonHolder455.Instance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
                SingletonSlot212.Apply(Me, doc, NumericConstants.GetInt(0) <> 0)
            Else
                SingletonSlot212.Apply(Me, doc, NumericConstants.GetInt(2) <> 0)
            End If
        End If
        ' As in AddDocumentObjects, the only return evaluates the same constant expression
        ' whatever ran before it.
        Return NumericConstants.GetInt(2) <> 0
    End Function

End Class
