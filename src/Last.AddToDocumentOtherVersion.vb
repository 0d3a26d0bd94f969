' Adds geometry held on a Last instance to a RhinoDoc and records each value returned by the add
' calls in a matching IdTarget slot. Each add gets its attributes from a factory that is handed
' the settings object from SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()),
' fetched again at every call. Both methods first add a fixed base set with no conditions and
' return early when standard is True. Otherwise they pass settings to SingletonSlot213.Apply, add
' optional curves taken from the shared data object behind SingletonHolder456, and then add groups
' that are each gated by a settings flag run through FlagEvaluator.Evaluate. The two methods write
' some of the same slots (IdTarget02, 03 and 04), so a call to either one overwrites what the
' other stored there.
Imports Rhino

Partial Public Class Last
    ''' <summary>
    ''' Runs in four stages: the base adds, the early return on standard, the settings update plus
    ''' curve adds, and then the flag-gated groups. A slot whose add is skipped keeps whatever value
    ''' it held before, so callers must not assume that every IdTarget refers to an object from this
    ''' call.
    ''' </summary>
    Friend Sub AddToDocument2(ByVal doc As RhinoDoc, ByVal standard As Boolean)
        Dim UI As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' The four base adds all go through ObjectFactory.Add with AttributeFactory attributes.
        ' The settings are fetched again inside each statement rather than taken from a local, so
        ' every add sees the settings as they stand at that moment.
        IdTarget01.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource01.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdTarget02.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder106.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdTarget03.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder338.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdTarget04.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource02.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))

        ' InstanceHolder0152 is read fresh at each of its four tests in this method. When it is
        ' True, this block adds three more base objects, giving seven base adds in place of four.
        If InstanceHolder0152.GetValue(Me) Then
            IdTarget05.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder478.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget06.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder569.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget07.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder568.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' With standard True, only the base set (four or seven adds) reaches the document. The
        ' settings update and every optional group below are skipped, and their slots are left
        ' unchanged.
        If standard Then Exit Sub

        ' Apply receives the settings together with the value of SelfHolder364 on this instance.
        ' It runs before any of the flag reads below, so if it changes the settings, those reads
        ' see the change.
        SingletonSlot213.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), SelfHolder364.GetValue(Me))

        ' The source curve lives on the shared data object, not on Me, and it is checked for
        ' Nothing before CurveConverter4.Convert sees it. The returned value is also written back
        ' to that shared object, so IdTarget08 belongs to it and not to this instance.
        If GeometrySource03.GetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance())) IsNot Nothing Then
            IdTarget08.SetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance()), ObjectFactory.Add(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(GeometrySource03.GetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance()))), AttributeSource03.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' This gate wraps a second Nothing check. IdTarget09 is set only when the BrepSelector
        ' flag passes and GeometrySource04 holds a value. Its attributes come from
        ' ObjectAttributesFactory, unlike the AttributeSource03 attributes used at the curve add
        ' above.
        If FlagEvaluator.Evaluate(BrepSelector.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            If GeometrySource04.GetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance())) IsNot Nothing Then
                IdTarget09.SetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance()), ObjectFactory.Add(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(GeometrySource04.GetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance()))), ObjectAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If

        ' Every FlagEvaluator.Evaluate call in both methods passes its settings value together
        ' with the same two Booleans, built by testing NumericConstants.GetInt(2) and GetInt(0)
        ' against zero. Changing that pair in one place makes the gates disagree. When this flag
        ' passes, twelve objects are added through AttributeFactory2, or thirteen when
        ' InstanceHolder0152 is True.
        If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdTarget10.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource05.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget11.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource06.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget12.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource07.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget13.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource08.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget14.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource09.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget15.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource10.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget16.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource11.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget17.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource12.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget18.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource13.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget19.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource14.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget20.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource15.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget21.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource16.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' This add depends on both the SingletonSlot055 flag and InstanceHolder0152. If either
            ' is False, IdTarget22 keeps its earlier value.
            If InstanceHolder0152.GetValue(Me) Then IdTarget22.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource17.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' The adds repeat a fixed pattern: two through AttributeFactory2 with AttributeSource01
        ' attributes, then three through ObjectFactory with AttributeSource02 attributes. That
        ' gives fifteen adds here, plus ten more when InstanceHolder0152 is True, for twenty-five
        ' in total. Keep that pairing of adder and attribute source when inserting entries.
        If FlagEvaluator.Evaluate(SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdTarget23.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource18.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget24.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource19.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget25.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource20.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget26.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource21.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget27.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource22.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget28.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource23.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget29.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource24.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget30.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource25.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget31.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource26.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget32.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource27.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget33.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource28.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget34.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource29.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget35.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource30.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget36.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource31.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget37.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource32.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' The inner group repeats the two-then-three pattern twice, filling IdTarget38 through
            ' IdTarget47.
            If InstanceHolder0152.GetValue(Me) Then
                IdTarget38.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource33.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget39.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource34.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget40.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource35.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget41.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource36.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget42.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource37.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget43.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource38.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget44.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource39.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget45.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource40.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget46.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource41.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget47.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource42.GetValue(Me), AttributeSource02.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If

        ' This group uses ObjectAdder01. Six adds are unconditional inside the gate, and
        ' IdTarget50, IdTarget55, IdTarget56 and IdTarget57 each depend on an extra per-instance
        ' condition. AddAllToDocument tests the same SingletonSlot067 flag to decide whether its
        ' last stage runs.
        If FlagEvaluator.Evaluate(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdTarget48.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource43.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget49.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource44.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' The Boolean is mapped to 1 or 0 and compared with NumericConstants.GetInt(0). For
            ' example, with InstanceHolder0122 True the left side is 1, so IdTarget50 is added
            ' only if GetInt(0) returns 1.
            If If(InstanceHolder0122.GetValue(Me), 1, 0) = NumericConstants.GetInt(0) Then IdTarget50.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource45.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget51.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource46.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget52.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource47.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget53.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource48.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget54.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource49.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' FlagSource01 gates only IdTarget55. The two adds that follow depend on
            ' InstanceHolder0152 on its own, not on this flag.
            If FlagSource01.GetValue(Me) Then IdTarget55.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource50.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            If InstanceHolder0152.GetValue(Me) Then
                IdTarget56.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource51.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget57.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource52.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If

        ' Only GeometrySource53 is added under SingletonSlot071, and it goes through
        ' AttributeCreatorAlt rather than the adders used above.
        If FlagEvaluator.Evaluate(SingletonSlot071.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdTarget58.SetValue(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), GeometrySource53.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' Six AttributeCreatorAlt adds run under the SingletonSlot072 flag. FlagSource02 adds two
        ' more, so this gate yields six or eight objects.
        If FlagEvaluator.Evaluate(SingletonSlot072.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdTarget59.SetValue(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), GeometrySource54.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget60.SetValue(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), GeometrySource55.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget61.SetValue(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), GeometrySource56.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget62.SetValue(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), GeometrySource57.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget63.SetValue(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), GeometrySource58.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget64.SetValue(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), GeometrySource59.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            If FlagSource02.GetValue(Me) Then
                IdTarget65.SetValue(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), GeometrySource60.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                IdTarget66.SetValue(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), GeometrySource61.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If
    End Sub


    ''' <summary>
    ''' Follows the same staged shape as AddToDocument2 but with a different base set and groups.
    ''' After the SingletonSlot055 group, the rest of the method is reached only when the
    ''' SingletonSlot067 flag passes.
    ''' </summary>
    Friend Sub AddAllToDocument(ByVal doc As RhinoDoc, ByVal standard As Boolean)
        Dim UI As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' Six base adds go through ObjectFactory with AttributeFactory attributes. IdTarget04,
        ' IdTarget03 and IdTarget02 reuse the slots and sources of AddToDocument2, in reverse
        ' order, while IdTarget67, 68 and 69 are filled only here.
        IdTarget67.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder250.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdTarget68.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder260.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdTarget04.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometrySource02.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdTarget03.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder338.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdTarget02.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder106.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        IdTarget69.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder084.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))

        ' When standard is True, the method stops after the six base adds, and the settings
        ' update, curves and gated groups are all left untouched.
        If standard Then Exit Sub

        ' The settings are updated with GeometrySource62 from this instance, where AddToDocument2
        ' passes SelfHolder364. Like there, it runs before the flag reads that follow.
        SingletonSlot213.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), GeometrySource62.GetValue(Me))

        ' Each of the two curve sources is checked for Nothing on its own, so one curve can be
        ' added without the other. Both results go back onto the shared data object as IdTarget70
        ' and IdTarget71, with AttributeSource03 attributes.
        If GeometrySource63.GetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance())) IsNot Nothing Then
            IdTarget70.SetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance()), ObjectFactory.Add(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(GeometrySource63.GetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance()))), AttributeSource03.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        If GeometrySource64.GetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance())) IsNot Nothing Then
            IdTarget71.SetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance()), ObjectFactory.Add(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(GeometrySource64.GetValue(SingletonHolder456.GetData(SingletonHolder455.GetInstance()))), AttributeSource03.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' When the SingletonSlot055 flag passes, exactly nine AttributeFactory2 adds run, filling
        ' IdTarget72 to IdTarget80, and none of them has a further condition.
        If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdTarget72.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource65.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget73.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource66.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget74.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource67.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget75.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource68.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget76.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource69.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget77.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource70.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget78.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource71.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget79.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource72.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            IdTarget80.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometrySource73.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' Early return for a failed SingletonSlot067 flag. Both the DimensionTypeReader branch and
        ' the FlagSource03 add below sit behind it, so any step placed after this line is skipped
        ' whenever that flag fails.
        If Not FlagEvaluator.Evaluate(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then Exit Sub

        ' DimensionTypeReader's value is compared for exact equality with
        ' NumericConstants.GetDouble(1) and then with GetDouble(53). At most one branch runs. If
        ' the value matches neither, IdTarget81 and IdTarget82 are both left unchanged.
        If DimensionTypeReader.GetValue(Me) = NumericConstants.GetDouble(1) Then
            IdTarget81.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource74.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ElseIf DimensionTypeReader.GetValue(Me) = NumericConstants.GetDouble(53) Then
            IdTarget82.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource75.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' FlagSource03 is tested separately from the branch above. IdTarget83 can therefore be
        ' added whatever DimensionTypeReader returns, provided the SingletonSlot067 flag has
        ' passed.
        If FlagSource03.GetValue(Me) Then
            IdTarget83.SetValue(Me, ObjectAdder01.Add(DocumentAccess2.GetObjects(doc), GeometrySource76.GetValue(Me), AttributeSource01.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
    End Sub
End Class
