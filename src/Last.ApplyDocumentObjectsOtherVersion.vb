' Adds this instance's prepared geometry, text and markers to a Rhino document through two methods
' that follow one pattern: add a first object, stop there if firstOnly is set, otherwise add
' further objects gated by settings. Each add goes to the document's object table through a
' factory chosen by kind: breps and converted state geometry, curves, text or markers. Attributes
' come from the current settings, and the returned id is stored back, mostly on this instance.
' Settings and a shared state object are both looked up through SingletonHolder455.Current(), so
' that current holder must be available before either method runs. The state object supplies
' optional geometry whose ids are recorded on the state itself, not on this instance.
Imports Rhino

Partial Public Class Last
    ''' <summary>
    ''' Adds the object read from Holder338 and records its id in MainObjectIdStore; with firstOnly
    ''' set, that is the whole effect. Otherwise it adds state geometry when present and calls
    ''' SingletonSlot213.Apply. It then adds four optional groups, each decided by its own settings
    ''' slot: four outline curves, a detail group of eight curves and twelve breps, one label and
    ''' one marker.
    ''' </summary>
    Friend Sub ApplyDocumentObjects(doc As RhinoDoc, firstOnly As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.Current())
        ' The main object is added before the firstOnly check, so every call adds it and stores
        ' its id, whichever mode the caller chose.
        MainObjectIdStore.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder338.Read(Me), AttributeFactory.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        ' The early return skips everything below, including SingletonSlot213.Apply, so a
        ' firstOnly call leaves the state object and all optional id stores untouched by this
        ' method.
        If firstOnly Then
            Return
        End If
        ' State geometry is optional: when the state source reads Nothing, no object is added and
        ' StateObjectIdStoreA is not assigned by this call. When present, the geometry passes
        ' through CurveConverter4.Convert before being added, and its id goes onto the shared
        ' state object rather than Me.
        If StateGeometrySourceA.Read(SingletonHolder456.GetState(SingletonHolder455.Current())) IsNot Nothing Then
            StateObjectIdStoreA.Assign(SingletonHolder456.GetState(SingletonHolder455.Current()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(StateGeometrySourceA.Read(SingletonHolder456.GetState(SingletonHolder455.Current()))), StateAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        End If
        ' Runs on every call that gets past the firstOnly check, independent of the flags below,
        ' and before any of them is evaluated.
        SingletonSlot213.Apply(SingletonHolder476.GetSettings(SingletonHolder455.Current()), SelfHolder358.Read(Me))
        ' Each optional group uses the same test: its own settings slot passed to FlagEvaluator
        ' together with two booleans taken from entries 2 and 0 of DataTables. Only the slot
        ' differs between groups.
        Dim showOutline As Boolean = FlagEvaluator.Evaluate(SingletonSlot055.Read(SingletonHolder476.GetSettings(SingletonHolder455.Current())), CObj(DataTables.GetInt(2) <> 0), DataTables.GetInt(0) <> 0)
        If showOutline Then
            ' Outline curves go through AttributeFactory2 with curve attributes; the four stores
            ' are assigned only when the flag holds, so a false flag leaves them unassigned by
            ' this call.
            OutlineCurveIdStoreA.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), OutlineCurveSourceA.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            OutlineCurveIdStoreB.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), OutlineCurveSourceB.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            OutlineCurveIdStoreC.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), OutlineCurveSourceC.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            OutlineCurveIdStoreD.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), OutlineCurveSourceD.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        End If
        ' Curves and breps are interleaved here, and objects enter the document table in exactly
        ' this written order, so reordering the lines changes that order. Breps use ObjectFactory
        ' with brep attributes, while curves use AttributeFactory2 with curve attributes.
        If FlagEvaluator.Evaluate(SingletonSlot062.Read(SingletonHolder476.GetSettings(SingletonHolder455.Current())), CObj(DataTables.GetInt(2) <> 0), DataTables.GetInt(0) <> 0) Then
            DetailCurveIdStoreA.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), DetailCurveSourceA.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailCurveIdStoreB.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), DetailCurveSourceB.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreA.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceA.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreB.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceB.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreC.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceC.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailCurveIdStoreC.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), DetailCurveSourceC.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailCurveIdStoreD.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), DetailCurveSourceD.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreD.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceD.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreE.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceE.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreF.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceF.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailCurveIdStoreE.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), DetailCurveSourceE.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailCurveIdStoreF.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), DetailCurveSourceF.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreG.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceG.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreH.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceH.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreI.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceI.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailCurveIdStoreG.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), DetailCurveSourceG.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailCurveIdStoreH.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), DetailCurveSourceH.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreJ.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceJ.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreK.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceK.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            DetailBrepIdStoreL.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), DetailBrepSourceL.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        End If
        If FlagEvaluator.Evaluate(SingletonSlot067.Read(SingletonHolder476.GetSettings(SingletonHolder455.Current())), CObj(DataTables.GetInt(2) <> 0), DataTables.GetInt(0) <> 0) Then
            ' Text goes through TextObjectFactory but shares the curve attributes used by the
            ' outline and detail curves.
            LabelIdStore.Assign(Me, TextObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LabelSource.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        End If
        If FlagEvaluator.Evaluate(SingletonSlot072.Read(SingletonHolder476.GetSettings(SingletonHolder455.Current())), CObj(DataTables.GetInt(2) <> 0), DataTables.GetInt(0) <> 0) Then
            ' The marker is added through AttributeCreatorAlt, again with curve attributes, and
            ' its id is kept in MarkerIdStore on this instance.
            MarkerIdStore.Assign(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(doc), MarkerSource.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        End If
    End Sub

    ''' <summary>
    ''' Same shape as ApplyDocumentObjects but over a second set of sources and stores. It adds
    ''' Holder133 first, then state geometry B, then an extra state geometry C gated by
    ''' BrepSelector, and calls SingletonSlot213.Apply with SelfHolder355. It finishes with five
    ''' arrows, a group of eight curves and eight breps, one label and one marker.
    ''' </summary>
    Friend Sub ApplyDocumentLayers(doc As RhinoDoc, firstOnly As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.Current())
        ' Added on every call, even with firstOnly, using the same AttributeFactory attributes as
        ' the main object of ApplyDocumentObjects.
        LayerObjectIdStore.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), Holder133.Read(Me), AttributeFactory.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        If firstOnly Then
            Return
        End If
        ' Mirrors the A path: when the source reads Nothing, nothing is added and
        ' StateObjectIdStoreB is not assigned.
        If StateGeometrySourceB.Read(SingletonHolder456.GetState(SingletonHolder455.Current())) IsNot Nothing Then
            StateObjectIdStoreB.Assign(SingletonHolder456.GetState(SingletonHolder455.Current()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(StateGeometrySourceB.Read(SingletonHolder456.GetState(SingletonHolder455.Current()))), StateAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        End If
        ' State geometry C needs both the BrepSelector flag and a non-Nothing source. It uses
        ' ObjectAttributesFactory instead of StateAttributeSource, and its id again lands on the
        ' shared state object.
        If FlagEvaluator.Evaluate(BrepSelector.Read(SingletonHolder476.GetSettings(SingletonHolder455.Current())), CObj(DataTables.GetInt(2) <> 0), DataTables.GetInt(0) <> 0) Then
            If StateGeometrySourceC.Read(SingletonHolder456.GetState(SingletonHolder455.Current())) IsNot Nothing Then
                StateObjectIdStoreC.Assign(SingletonHolder456.GetState(SingletonHolder455.Current()), ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(StateGeometrySourceC.Read(SingletonHolder456.GetState(SingletonHolder455.Current()))), ObjectAttributesFactory.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            End If
        End If
        ' Called with SelfHolder355 here where ApplyDocumentObjects passes SelfHolder358, and
        ' again placed before every flagged group.
        SingletonSlot213.Apply(SingletonHolder476.GetSettings(SingletonHolder455.Current()), SelfHolder355.Read(Me))
        ' Arrows reuse slot 055, the same slot that gates the outline curves in
        ' ApplyDocumentObjects, so one setting decides both groups.
        Dim showArrows As Boolean = FlagEvaluator.Evaluate(SingletonSlot055.Read(SingletonHolder476.GetSettings(SingletonHolder455.Current())), CObj(DataTables.GetInt(2) <> 0), DataTables.GetInt(0) <> 0)
        If showArrows Then
            ' Arrow geometry comes from resolvers that take Me. E is added first, ahead of A
            ' through D, which fixes its place in the document table.
            ArrowIdStoreE.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), ArrowLayerResolverE.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            ArrowIdStoreA.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), ArrowLayerResolverA.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            ArrowIdStoreB.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), ArrowLayerResolverB.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            ArrowIdStoreC.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), ArrowLayerResolverC.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            ArrowIdStoreD.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), ArrowLayerResolverD.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        End If
        ' Slot 062 also gates the detail group of ApplyDocumentObjects. Curves come from resolvers
        ' and breps from LayerBrepSource readers, interleaved in this fixed order.
        If FlagEvaluator.Evaluate(SingletonSlot062.Read(SingletonHolder476.GetSettings(SingletonHolder455.Current())), CObj(DataTables.GetInt(2) <> 0), DataTables.GetInt(0) <> 0) Then
            CurveIdStoreA.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), CurveLayerResolverA.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            CurveIdStoreB.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), CurveLayerResolverB.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            CurveIdStoreC.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), CurveLayerResolverC.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            CurveIdStoreD.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), CurveLayerResolverD.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            LayerBrepIdStoreA.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LayerBrepSourceA.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            LayerBrepIdStoreB.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LayerBrepSourceB.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            LayerBrepIdStoreC.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LayerBrepSourceC.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            LayerBrepIdStoreD.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LayerBrepSourceD.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            CurveIdStoreE.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), CurveLayerResolverE.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            CurveIdStoreF.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), CurveLayerResolverF.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            LayerBrepIdStoreE.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LayerBrepSourceE.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            LayerBrepIdStoreF.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LayerBrepSourceF.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            LayerBrepIdStoreG.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LayerBrepSourceG.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            LayerBrepIdStoreH.Assign(Me, ObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), LayerBrepSourceH.Read(Me), BrepAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            CurveIdStoreG.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), CurveLayerResolverG.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
            CurveIdStoreH.Assign(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), CurveLayerResolverH.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        End If
        If FlagEvaluator.Evaluate(SingletonSlot067.Read(SingletonHolder476.GetSettings(SingletonHolder455.Current())), CObj(DataTables.GetInt(2) <> 0), DataTables.GetInt(0) <> 0) Then
            ' The label id goes to LabelIdStoreB, separate from the LabelIdStore used by
            ' ApplyDocumentObjects, so the two methods keep distinct label ids.
            LabelIdStoreB.Assign(Me, TextObjectFactory.AddObject(DocumentAccess2.GetObjects(doc), TextLayerResolverA.Resolve(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        End If
        ' Unlike every other group, the marker here is gated by DocumentStateChecker.Check on slot
        ' 072 alone, without the DataTables arguments. Its condition can therefore differ from the
        ' marker test in ApplyDocumentObjects even though both read the same slot.
        If DocumentStateChecker.Check(SingletonSlot072.Read(SingletonHolder476.GetSettings(SingletonHolder455.Current()))) Then
            ' Marker geometry comes from SelfHolder003 and goes through AttributeCreatorAlt with
            ' curve attributes; its id is kept apart in MarkerIdStoreB.
            MarkerIdStoreB.Assign(Me, AttributeCreatorAlt.AddObject(DocumentAccess2.GetObjects(doc), SelfHolder003.Read(Me), CurveAttributeSource.GetAttributes(SingletonHolder476.GetSettings(SingletonHolder455.Current()))))
        End If
    End Sub
End Class
