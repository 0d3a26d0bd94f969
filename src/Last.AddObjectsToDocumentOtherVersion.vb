' Adds a fixed set of geometry, curve, annotation, text and dimension objects to a Rhino
' document's object table for this Last instance, and records the identifier returned by each add
' call in a matching IdSlot or state writer. Both methods follow the same path. They add the
' unconditional geometry, stop early when addVert is True, add curves held in shared state, and
' then add groups of objects. Those groups are gated by FlagEvaluator tests on settings values and
' by the instance's dimension type. Settings and state are fetched through SingletonHolder455's
' instance rather than from Me, so they are shared rather than per object.
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.Display
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports System
Partial Public Class Last
    ''' <summary>
    ''' Adds this instance's objects in a fixed order, and each add result goes into its own IdSlot
    ''' setter. Settings are fetched again from the singleton for every attribute call, so any
    ''' change SingletonSlot213.Apply makes to them is visible to the factories called after it.
    ''' </summary>
    Friend Sub AddObjectsToDocument(ByVal doc As RhinoDoc, ByVal addVert As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' The six geometry objects for IdSlot01 to IdSlot06 are added on every call regardless of
        ' addVert, all with AttributeFactory attributes.
        IdSlot01.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder252.GetGeometry(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdSlot02.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder258.GetGeometry(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdSlot03.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), GeometryHolder01.GetGeometry(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdSlot04.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder338.GetGeometry(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdSlot05.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder106.GetGeometry(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdSlot06.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder083.GetGeometry(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ' When addVert is True the method stops here and only the six geometry objects above are
        ' added. IdSlot07 to IdSlot18 and both state writers keep whatever values they held
        ' before, and Apply is not called.
        If addVert Then
            Return
        End If

        ' Apply runs before the curve adds below, so settings passed through Apply with
        ' ValueSource01's value are already in place when CurveAttributeFactory and the later
        ' factories build attributes.
        SingletonSlot213.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), ValueSource01.GetValue(Me))
        ' The curve is read from the shared state, not from Me, and is added only when present. A
        ' Nothing curve skips both the add and the write to StateIdWriter01, which leaves any
        ' earlier id in place.
        If StateCurveReader01.GetCurve(SingletonHolder456.GetState(SingletonHolder455.GetInstance())) IsNot Nothing Then
            ' The stored curve passes through CurveConverter4 before the add, and the returned id
            ' is written back into the same state object the curve came from.
            StateIdWriter01.SetId(SingletonHolder456.GetState(SingletonHolder455.GetInstance()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(StateCurveReader01.GetCurve(SingletonHolder456.GetState(SingletonHolder455.GetInstance()))), CurveAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
        ' ApplyObjectAttributes also writes StateIdWriter02 from the same reader. When both
        ' methods find a curve, the state holds the id from whichever method ran last.
        If StateCurveReader02.GetCurve(SingletonHolder456.GetState(SingletonHolder455.GetInstance())) IsNot Nothing Then
            StateIdWriter02.SetId(SingletonHolder456.GetState(SingletonHolder455.GetInstance()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(StateCurveReader02.GetCurve(SingletonHolder456.GetState(SingletonHolder455.GetInstance()))), CurveAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' The annotation group runs only when FlagEvaluator accepts the SingletonSlot055 settings
        ' value. Its two Boolean arguments come from testing DataTables.GetInt(2) and
        ' DataTables.GetInt(0) against zero, and the SingletonSlot067 test below uses the same
        ' pair.
        If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' Slots follow the source order, from IdSlot07 for AnnotationSource01 through IdSlot15
            ' for AnnotationSource09.
            IdSlot07.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), AnnotationSource01.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot08.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), AnnotationSource02.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot09.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), AnnotationSource03.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot10.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), AnnotationSource04.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot11.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), AnnotationSource05.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' This inner test uses the Holder220 settings value and passes DataTables.GetInt(0) <>
            ' 0 for both Boolean arguments, unlike the outer gates. It is reached only when the
            ' SingletonSlot055 test passed.
            Dim showExtra As Boolean = FlagEvaluator.Evaluate(Holder220.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0)
            ' When showExtra is False only IdSlot12 is left unset. IdSlot13 to IdSlot15 after it
            ' are still added.
            If showExtra Then
                IdSlot12.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), AnnotationSource06.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
            IdSlot13.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), AnnotationSource07.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot14.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), AnnotationSource08.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot15.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), AnnotationSource09.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' A failed SingletonSlot067 test ends the method and no dimension is added. The annotation
        ' group above does not depend on this test and has already run by this point.
        If Not FlagEvaluator.Evaluate(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            Return
        End If

        ' The type is compared with DataTables.GetDouble(1) first and DataTables.GetDouble(53)
        ' second, using exact Double equality. At most one of IdSlot16 and IdSlot17 is set, and
        ' neither is set when the type matches neither value.
        If DimensionTypeReader.GetDimensionType(Me) = DataTables.GetDouble(1) Then
            IdSlot16.SetId(Me, DimensionObjectFactory.AddDimension(DocumentAccess2.GetObjects(doc), AnnotationSource10.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ElseIf DimensionTypeReader.GetDimensionType(Me) = DataTables.GetDouble(53) Then
            IdSlot17.SetId(Me, DimensionObjectFactory.AddDimension(DocumentAccess2.GetObjects(doc), AnnotationSource11.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' The dimension flag is tested independently of the type check above, so one call can set
        ' IdSlot18 together with IdSlot16 or IdSlot17.
        If DimensionFlagReader.IsSet(Me) Then
            IdSlot18.SetId(Me, DimensionObjectFactory.AddDimension(DocumentAccess2.GetObjects(doc), AnnotationSource12.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
    End Sub
    ''' <summary>
    ''' Works like AddObjectsToDocument but uses different sources and fills IdSlot19 to IdSlot60.
    ''' It adds extra box and text groups, and a failed SingletonSlot067 test skips one group
    ''' instead of ending the method.
    ''' </summary>
    Friend Sub ApplyObjectAttributes(ByVal doc As RhinoDoc, ByVal addVert As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' Only three geometry objects, for IdSlot19 to IdSlot21, are added unconditionally here.
        IdSlot19.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder274.GetGeometry(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdSlot20.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder248.GetGeometry(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdSlot21.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder086.GetGeometry(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ' When addVert is True nothing past these three objects is added, and
        ' SingletonSlot213.Apply is not called.
        If addVert Then
            Return
        End If

        ' The first curve comes from StateCurveReader03 and its id goes to StateIdWriter03. The
        ' second curve reuses the StateCurveReader02 and StateIdWriter02 pair that
        ' AddObjectsToDocument also writes.
        If StateCurveReader03.GetCurve(SingletonHolder456.GetState(SingletonHolder455.GetInstance())) IsNot Nothing Then
            StateIdWriter03.SetId(SingletonHolder456.GetState(SingletonHolder455.GetInstance()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(StateCurveReader03.GetCurve(SingletonHolder456.GetState(SingletonHolder455.GetInstance()))), CurveAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
        If StateCurveReader02.GetCurve(SingletonHolder456.GetState(SingletonHolder455.GetInstance())) IsNot Nothing Then
            StateIdWriter02.SetId(SingletonHolder456.GetState(SingletonHolder455.GetInstance()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(StateCurveReader02.GetCurve(SingletonHolder456.GetState(SingletonHolder455.GetInstance()))), CurveAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
        ' Here Apply runs after both curve adds, using ValueSource02's value. The curve attributes
        ' are therefore built from the settings as they were before this call, and only the
        ' annotation, text and dimension attributes below see any change Apply makes.
        SingletonSlot213.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), ValueSource02.GetValue(Me))

        ' The leader group shares the SingletonSlot055 gate and Boolean pair with
        ' AddObjectsToDocument. Slot numbers IdSlot22 to IdSlot34 follow the call order of the
        ' resolvers.
        If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            IdSlot22.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), FirstLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot23.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), SecondLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot24.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), ThirdLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot25.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), FourthLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot26.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), FifthLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot27.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), SixthLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot28.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), SeventhLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot29.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), TwelfthLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot30.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), ThirteenthLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot31.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), NinthLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' IdSlot32 depends on the Holder220 test with both arguments taken from
            ' DataTables.GetInt(0). The two leader annotations after it are added either way.
            If FlagEvaluator.Evaluate(Holder220.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0) Then
                IdSlot32.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), EleventhLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
            IdSlot33.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), EighthLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot34.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), TenthLeaderKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' IdSlot35 to IdSlot38 are set only when the type equals DataTables.GetDouble(53) and
            ' matches neither DataTables.GetDouble(1) nor DataTables.GetDouble(58), because a
            ' match on an earlier branch ends the chain without adding anything.
            If DimensionTypeReader.GetDimensionType(Me) = DataTables.GetDouble(1) Then
            ElseIf DimensionTypeReader.GetDimensionType(Me) = DataTables.GetDouble(58) Then
            ElseIf DimensionTypeReader.GetDimensionType(Me) = DataTables.GetDouble(53) Then
                IdSlot35.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), RadialKeyResolverA.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdSlot36.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), RadialKeyResolverB.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdSlot37.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), RadialKeyResolverC.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdSlot38.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), RadialKeyResolverD.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If

        ' The box group is gated by the SingletonSlot062 value and is tested whether or not the
        ' leader group ran. Each half adds two annotations with AnnotationAttributeFactory
        ' attributes, followed by three box geometry objects with GeometryAttributeFactory
        ' attributes.
        If FlagEvaluator.Evaluate(SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            IdSlot39.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), BoxKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot40.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), SecondBoxKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot41.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), BoxGeometrySource01.GetGeometry(Me), GeometryAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot42.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), BoxGeometrySource02.GetGeometry(Me), GeometryAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot43.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), BoxGeometrySource03.GetGeometry(Me), GeometryAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' The second half repeats the pattern with the Negative resolvers and
            ' BoxGeometrySource04 to 06, filling IdSlot44 to IdSlot48.
            IdSlot44.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), NegativeBoxKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot45.SetId(Me, AttributeFactory2.AddAnnotation(DocumentAccess2.GetObjects(doc), NegativeSecondBoxKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot46.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), BoxGeometrySource04.GetGeometry(Me), GeometryAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot47.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), BoxGeometrySource05.GetGeometry(Me), GeometryAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot48.SetId(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), BoxGeometrySource06.GetGeometry(Me), GeometryAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' A failed SingletonSlot067 test only skips this group, and the SingletonSlot071 group
        ' below is still evaluated.
        If FlagEvaluator.Evaluate(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' Text goes through AttributeCreatorAlt.AddText instead of the annotation or dimension
            ' adders, but still takes AnnotationAttributeFactory attributes.
            IdSlot49.SetId(Me, AttributeCreatorAlt.AddText(DocumentAccess2.GetObjects(doc), TextKeyResolverA.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot50.SetId(Me, AttributeCreatorAlt.AddText(DocumentAccess2.GetObjects(doc), TextKeyResolverB.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot51.SetId(Me, AttributeCreatorAlt.AddText(DocumentAccess2.GetObjects(doc), TextKeyResolverC.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot52.SetId(Me, AttributeCreatorAlt.AddText(DocumentAccess2.GetObjects(doc), TextKeyResolverD.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdSlot53.SetId(Me, AttributeCreatorAlt.AddText(DocumentAccess2.GetObjects(doc), TextKeyResolverE.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' Two dimensions are added only for the DataTables.GetDouble(1) type. The flag test
            ' below adds its own pair regardless of type, so both tests passing sets all four of
            ' IdSlot54 to IdSlot57.
            If DimensionTypeReader.GetDimensionType(Me) = DataTables.GetDouble(1) Then
                IdSlot54.SetId(Me, DimensionObjectFactory.AddDimension(DocumentAccess2.GetObjects(doc), FirstDimensionKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdSlot55.SetId(Me, DimensionObjectFactory.AddDimension(DocumentAccess2.GetObjects(doc), SecondDimensionKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
            If DimensionFlagReader.IsSet(Me) Then
                IdSlot56.SetId(Me, DimensionObjectFactory.AddDimension(DocumentAccess2.GetObjects(doc), ValueDimensionKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdSlot57.SetId(Me, DimensionObjectFactory.AddDimension(DocumentAccess2.GetObjects(doc), SecondValueDimensionKeyResolver.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If

        ' Text is chosen by dimension type. The DataTables.GetDouble(1) value gives one tag in
        ' IdSlot58, and the DataTables.GetDouble(58) value gives two texts in IdSlot59 and
        ' IdSlot60. The DataTables.GetDouble(53) value or any other type adds nothing.
        If FlagEvaluator.Evaluate(SingletonSlot071.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            If DimensionTypeReader.GetDimensionType(Me) = DataTables.GetDouble(1) Then
                IdSlot58.SetId(Me, AttributeCreatorAlt.AddText(DocumentAccess2.GetObjects(doc), LinearDimensionTagSource.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.GetDimensionType(Me) = DataTables.GetDouble(58) Then
                IdSlot59.SetId(Me, AttributeCreatorAlt.AddText(DocumentAccess2.GetObjects(doc), ArcDimensionKeyResolverA.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdSlot60.SetId(Me, AttributeCreatorAlt.AddText(DocumentAccess2.GetObjects(doc), ArcDimensionKeyResolverB.Resolve(Me), AnnotationAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.GetDimensionType(Me) = DataTables.GetDouble(53) Then
            End If
        End If
    End Sub
End Class
