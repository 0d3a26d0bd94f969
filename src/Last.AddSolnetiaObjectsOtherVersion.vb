' Passes curves and other held values of a Last instance, one at a time, to
' ObjectFactory.AddCurve, AttributeFactory2.Bake or GeometryBaker.Bake, together with what
' DocumentAccess2.GetObjects returns for doc, and keeps each call's return value in its own
' IdStore. Two parallel methods follow the same sequence, each reading its own holders and
' sources. Each first adds curves, either from a NurbsCurve list or from a fixed set of holder
' curves, and stops there when copyOnly is True. Otherwise it adds up to two converted curves read
' from the object resolved from SingletonHolder456, calls SingletonSlot213.Apply, and then runs
' three flag-gated groups. InstanceHolder0152.IsSet(Me) adds extra items inside the groups.
Imports System.IO
Imports System.Text
Imports Rhino
Imports Rhino.DocObjects
Imports Rhino.Geometry
Partial Public Class Last
    ''' <summary>
    ''' The first block always runs, whether it takes the list path or the fixed path, and
    ''' everything after it runs only when copyOnly is False. Each gate calls FlagEvaluator.Evaluate
    ''' on a flag read from a new SingletonHolder476.Resolve call. Worked count: with copyOnly
    ''' False, the curve list Nothing, both CurveSource01 and CurveSource02 values non-null, every
    ''' flag True and InstanceHolder0152 set, the calls fill IdStore01 to IdStore48, which is 7 + 1
    ''' + 1 + 5 + 30 + 4 = 48 stores. Without InstanceHolder0152 the count is 48 - 3 - 10 - 2 = 33.
    ''' </summary>
    Friend Sub AddSolnetiaObjects(ByVal doc As RhinoDoc, ByVal copyOnly As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.Resolve(SingletonHolder455.GetInstance())
        ' The list path is taken only when the BrepSelector flag evaluates True and
        ' CurveListProvider returns a list. If either test fails, the fixed holder curves below
        ' are added instead. Because of AndAlso, GetCurves is not called at all when the flag is
        ' False. GetCurves is called again for the loop, so the check only covers the loop if both
        ' calls give the same list.
        If FlagEvaluator.Evaluate(BrepSelector.GetFlag(SingletonHolder476.Resolve(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) AndAlso _
                CurveListProvider.GetCurves(Me) IsNot Nothing Then
            ' An empty list adds nothing, and this call then leaves IdStore01 to IdStore07
            ' untouched. Elements are handled in list order.
            For Each curve As NurbsCurve In CurveListProvider.GetCurves(Me)
                ' On this path each AddCurve result goes to CurveObjectAdder.Add rather than to a
                ' numbered IdStore, so the number of results follows the list length instead of
                ' being fixed. The attributes come from the same AttributeFactory that the fixed
                ' path uses.
                CurveObjectAdder.Add(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), curve, AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            Next
        Else
            ' Fixed path: curves from Holder375, Holder379, Holder373 and Holder372 are always
            ' added, in that order, and their results go to IdStore01 to IdStore04 in turn.
            ' Reordering these lines changes the order of the AddCurve calls, not only which store
            ' each result lands in.
            IdStore01.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder375.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore02.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder379.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore03.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder373.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore04.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder372.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            ' InstanceHolder0152.IsSet(Me) gates three more curves here, IdStore05 to IdStore07,
            ' giving 7 curves when it is set and 4 when it is not. The same check is repeated
            ' inside the SingletonSlot062 and SingletonSlot067 groups and gates their extra items
            ' too.
            If InstanceHolder0152.IsSet(Me) Then
                IdStore05.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder571.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore06.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder570.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                ' AddSolnetiaObjectsAlternate uses the same Holder338 and IdStore07 at the matching
                ' step, so a change here has to be matched there.
                IdStore07.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder338.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            End If
        End If
        ' With copyOnly True only the first block has run. Nothing is added from CurveSource01 or
        ' CurveSource02, SingletonSlot213.Apply is not called and none of the three flag-gated
        ' groups runs. IdStore08 onward keeps whatever it held before the call.
        If copyOnly Then Exit Sub
        ' Unlike the steps around them, these two steps read CurveSource01 and CurveSource02 from
        ' the object resolved from SingletonHolder456, not from Me, and store their results on
        ' that object too. The IsNot Nothing check keeps a missing value away from
        ' CurveConverter4.Convert and AddCurve. When the value is Nothing, IdStore08 is left as it
        ' was.
        If CurveSource01.GetValue(SingletonHolder456.Resolve(SingletonHolder455.GetInstance())) IsNot Nothing Then
            ' The held value is passed through CurveConverter4.Convert before AddCurve. It takes
            ' AttributeFactory3 attributes, not the AttributeFactory attributes used for the first
            ' block's curves.
            IdStore08.Store(SingletonHolder456.Resolve(SingletonHolder455.GetInstance()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(CurveSource01.GetValue(SingletonHolder456.Resolve(SingletonHolder455.GetInstance()))), AttributeFactory3.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
        End If
        ' This repeats the first block's flag test without the curve-list condition. CurveSource02
        ' is therefore added whenever the BrepSelector flag is True, whichever path ran above.
        If FlagEvaluator.Evaluate(BrepSelector.GetFlag(SingletonHolder476.Resolve(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            If CurveSource02.GetValue(SingletonHolder456.Resolve(SingletonHolder455.GetInstance())) IsNot Nothing Then
                ' These are the same steps as for CurveSource01, but with ObjectAttributesFactory
                ' attributes and IdStore09. The result is again stored on the SingletonHolder456
                ' object rather than on Me.
                IdStore09.Store(SingletonHolder456.Resolve(SingletonHolder455.GetInstance()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(CurveSource02.GetValue(SingletonHolder456.Resolve(SingletonHolder455.GetInstance()))), ObjectAttributesFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            End If
        End If
        ' SingletonSlot213.Apply gets the value of SelfHolder356 from Me. It runs once on every
        ' call that is not copy-only, whatever the three later flags say, and always before those
        ' groups.
        SingletonSlot213.Apply(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()), SelfHolder356.GetValue(Me))
        ' SingletonSlot055 group: five values, SelfHolder134 to SelfHolder142 in steps of two, go
        ' through AttributeFactory2.Bake with AttributeFactory4 attributes into IdStore10 to
        ' IdStore14. No InstanceHolder0152 check applies here, so the group stores five results
        ' when the flag is True and none otherwise.
        If FlagEvaluator.Evaluate(SingletonSlot055.GetFlag(SingletonHolder476.Resolve(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdStore10.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder134.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore11.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder136.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore12.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder138.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore13.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder140.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore14.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder142.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
        End If
        ' The SingletonSlot062 group repeats one pattern: two AttributeFactory2.Bake calls with
        ' AttributeFactory4 attributes, then three ObjectFactory.AddCurve calls with
        ' AttributeFactory5 attributes. Four runs are unconditional and fill IdStore15 to
        ' IdStore34 (20 stores). Two more runs follow when InstanceHolder0152 is set and fill
        ' IdStore35 to IdStore44 (10 stores), so the group writes 20 or 30 results. If a run is
        ' added or removed, its store numbers must stay in step with the bake-then-curve order.
        If FlagEvaluator.Evaluate(SingletonSlot062.GetFlag(SingletonHolder476.Resolve(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdStore15.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder144.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore16.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder146.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            ' The curves in this group are read from CurveSource03 onward on Me and passed to
            ' AddCurve as read. They skip the CurveConverter4 step used for the two
            ' SingletonHolder456 curves.
            IdStore17.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource03.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore18.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource04.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore19.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource05.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore20.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder151.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore21.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder153.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore22.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource06.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore23.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource07.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore24.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource08.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore25.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder155.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore26.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder157.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore27.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource09.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore28.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource10.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore29.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource11.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            ' This is the fourth and last unconditional run, ending at IdStore34. Further runs
            ' depend on InstanceHolder0152.
            IdStore30.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder162.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore31.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder164.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore32.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource12.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore33.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource13.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore34.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource14.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            ' When InstanceHolder0152 is set, two more two-bake, three-curve runs store IdStore35
            ' to IdStore44. When it is not set, the group ends at IdStore34.
            If InstanceHolder0152.IsSet(Me) Then
                IdStore35.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder169.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore36.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder171.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore37.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource15.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore38.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource16.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore39.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource17.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore40.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder176.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore41.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder178.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore42.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource18.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore43.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource19.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore44.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource20.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            End If
        End If
        ' The SingletonSlot067 group uses GeometryBaker.Bake instead of AttributeFactory2.Bake,
        ' still with AttributeFactory4 attributes. Its flag is evaluated on its own, so it can run
        ' even when SingletonSlot055 or SingletonSlot062 are skipped.
        If FlagEvaluator.Evaluate(SingletonSlot067.GetFlag(SingletonHolder476.Resolve(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            ' These two items are always stored when the flag is True, in IdStore45 and IdStore46.
            IdStore45.Store(Me, GeometryBaker.Bake(DocumentAccess2.GetObjects(doc), SelfHolder183.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore46.Store(Me, GeometryBaker.Bake(DocumentAccess2.GetObjects(doc), SelfHolder185.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            ' The extras IdStore47 and IdStore48 come from SelfHolder191 and SelfHolder193 and
            ' need InstanceHolder0152, the same check that gates the extras of the earlier groups.
            If InstanceHolder0152.IsSet(Me) Then
                IdStore47.Store(Me, GeometryBaker.Bake(DocumentAccess2.GetObjects(doc), SelfHolder191.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore48.Store(Me, GeometryBaker.Bake(DocumentAccess2.GetObjects(doc), SelfHolder193.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs the same steps as AddSolnetiaObjects in the same order. It reads its own curve list,
    ''' holders and sources and writes IdStore49 to IdStore95. Only the Holder338 step shares
    ''' IdStore07 with AddSolnetiaObjects. A change to a step in one method usually needs the matching
    ''' change in the other.
    ''' </summary>
    Friend Sub AddSolnetiaObjectsAlternate(ByVal doc As RhinoDoc, ByVal copyOnly As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.Resolve(SingletonHolder455.GetInstance())
        ' As in AddSolnetiaObjects, a Nothing list falls back to the fixed set below, and an empty
        ' list adds nothing.
        If FlagEvaluator.Evaluate(BrepSelector.GetFlag(SingletonHolder476.Resolve(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) AndAlso _
                CurveListProvider2.GetCurves(Me) IsNot Nothing Then
            For Each curve As NurbsCurve In CurveListProvider2.GetCurves(Me)
                ' Each list curve's result goes to CurveObjectAdder2.Add, not the
                ' CurveObjectAdder.Add used by AddSolnetiaObjects. The list comes from
                ' CurveListProvider2, while the flag test is the same BrepSelector evaluation, so
                ' both methods choose their path from one flag, each with its own list.
                CurveObjectAdder2.Add(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), curve, AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            Next
        Else
            ' Fixed path with this method's holders: Holder394, Holder398, Holder392 and
            ' Holder388, in that order, into IdStore49 to IdStore52.
            IdStore49.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder394.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore50.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder398.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore51.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder392.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore52.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder388.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            ' With InstanceHolder0152 set, Holder573 and Holder572 add two curves to IdStore53 and
            ' IdStore54 before the Holder338 step. That makes 7 curves in all, or 4 without it.
            If InstanceHolder0152.IsSet(Me) Then
                IdStore53.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder573.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore54.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder572.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                ' This step uses the same holder and IdStore07 as AddSolnetiaObjects, not a store in
                ' this method's own range.
                IdStore07.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), Holder338.GetValue(Me), AttributeFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            End If
        End If
        ' Copy-only ends here, as in AddSolnetiaObjects. This call leaves IdStore55 onward untouched.
        If copyOnly Then Exit Sub
        ' CurveSource21 and CurveSource22 take the place of CurveSource01 and CurveSource02. Each
        ' is read from the SingletonHolder456 object, converted by CurveConverter4, and stored on
        ' that object in IdStore55 or IdStore56, only when its value is not Nothing.
        If CurveSource21.GetValue(SingletonHolder456.Resolve(SingletonHolder455.GetInstance())) IsNot Nothing Then
            IdStore55.Store(SingletonHolder456.Resolve(SingletonHolder455.GetInstance()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(CurveSource21.GetValue(SingletonHolder456.Resolve(SingletonHolder455.GetInstance()))), AttributeFactory3.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
        End If
        ' This is gated by the same BrepSelector flag as the first block but not by the curve
        ' list, so CurveSource22 is added after either path.
        If FlagEvaluator.Evaluate(BrepSelector.GetFlag(SingletonHolder476.Resolve(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            If CurveSource22.GetValue(SingletonHolder456.Resolve(SingletonHolder455.GetInstance())) IsNot Nothing Then
                ' ObjectAttributesFactory here, AttributeFactory3 in the step above, matching
                ' AddSolnetiaObjects.
                IdStore56.Store(SingletonHolder456.Resolve(SingletonHolder455.GetInstance()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(CurveSource22.GetValue(SingletonHolder456.Resolve(SingletonHolder455.GetInstance()))), ObjectAttributesFactory.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            End If
        End If
        ' SelfHolder357 is passed here where AddSolnetiaObjects passes SelfHolder356. As there, this
        ' runs before every optional group.
        SingletonSlot213.Apply(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()), SelfHolder357.GetValue(Me))
        ' SelfHolder196 to SelfHolder204, in steps of two, are baked into IdStore57 to IdStore61.
        ' The group stores five results whenever the SingletonSlot055 flag is True, with no
        ' InstanceHolder0152 extras.
        If FlagEvaluator.Evaluate(SingletonSlot055.GetFlag(SingletonHolder476.Resolve(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdStore57.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder196.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore58.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder198.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore59.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder200.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore60.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder202.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore61.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder204.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
        End If
        ' These are the same two-bake, three-curve runs as in the SingletonSlot062 group of
        ' AddSolnetiaObjects. Four unconditional runs fill IdStore62 to IdStore81, and two more
        ' runs with InstanceHolder0152 fill IdStore82 to IdStore91, giving 20 or 30 results.
        If FlagEvaluator.Evaluate(SingletonSlot062.GetFlag(SingletonHolder476.Resolve(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdStore62.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder206.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore63.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder208.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            ' As in the other method, these curves come from Me's CurveSource23 onward, go to
            ' AddCurve without conversion and take AttributeFactory5 attributes.
            IdStore64.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource23.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore65.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource24.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore66.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource25.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore67.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder213.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore68.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder215.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore69.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource26.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore70.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource27.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore71.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource28.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore72.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder220.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore73.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder222.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore74.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource29.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore75.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource30.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore76.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource31.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore77.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder227.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore78.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder229.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore79.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource32.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore80.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource33.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore81.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource34.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            ' The extra runs bake SelfHolder234, SelfHolder236, SelfHolder241 and SelfHolder243,
            ' and add CurveSource35 to CurveSource40.
            If InstanceHolder0152.IsSet(Me) Then
                IdStore82.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder234.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore83.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder236.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore84.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource35.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore85.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource36.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore86.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource37.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore87.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder241.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore88.Store(Me, AttributeFactory2.Bake(DocumentAccess2.GetObjects(doc), SelfHolder243.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore89.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource38.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore90.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource39.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore91.Store(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveSource40.GetValue(Me), AttributeFactory5.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            End If
        End If
        ' GeometryBaker.Bake group: SelfHolder248 and SelfHolder250 always, and SelfHolder256 and
        ' SelfHolder258 when InstanceHolder0152 is set, into IdStore92 to IdStore95. Worked count
        ' for this method: with copyOnly False, the fixed path, both SingletonHolder456 sources
        ' non-null, every flag True and InstanceHolder0152 set, it makes 7 + 2 + 5 + 30 + 4 = 48
        ' stores, the same as AddSolnetiaObjects.
        If FlagEvaluator.Evaluate(SingletonSlot067.GetFlag(SingletonHolder476.Resolve(SingletonHolder455.GetInstance())), NumericConstants.GetInt(2) <> 0, NumericConstants.GetInt(0) <> 0) Then
            IdStore92.Store(Me, GeometryBaker.Bake(DocumentAccess2.GetObjects(doc), SelfHolder248.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            IdStore93.Store(Me, GeometryBaker.Bake(DocumentAccess2.GetObjects(doc), SelfHolder250.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            If InstanceHolder0152.IsSet(Me) Then
                IdStore94.Store(Me, GeometryBaker.Bake(DocumentAccess2.GetObjects(doc), SelfHolder256.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
                IdStore95.Store(Me, GeometryBaker.Bake(DocumentAccess2.GetObjects(doc), SelfHolder258.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.Resolve(SingletonHolder455.GetInstance()))))
            End If
        End If
    End Sub
End Class
