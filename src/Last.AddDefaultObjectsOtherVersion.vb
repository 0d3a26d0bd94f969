' Adds a set of objects from this Last instance to the object collection of the given Rhino
' document, and stores each Add call's result back on the instance through an IdSetter. The three
' entry points share one shape. Each adds a base group, exits early when DimAllOnly is set, writes
' one value into a document settings slot, and then adds further groups gated by FlagEvaluator
' checks on other settings slots. AddDefaultObjects and AddAlternateObjects differ only in their
' fourth base source and in which getters and setters feed the gated group. They share the setters
' for the other base entries, so whichever runs later decides those stored values. Settings and
' attributes always come from the document returned by SingletonHolder455.ActiveDoc(), while the
' objects go into the collection taken from the doc argument.
Imports Rhino.Geometry
Imports Rhino.DocObjects

Partial Public Class Last

    ''' <summary>
    ''' Adds five base objects unconditionally, a sixth only when IsMorphTopology returns True, and
    ''' then a gated group of five. For example, DimAllOnly False, IsMorphTopology True and a
    ''' passing gate give 6 + 5 = 11 Add calls, while DimAllOnly True with IsMorphTopology False
    ''' gives 5.
    ''' </summary>
    Friend Sub AddDefaultObjects(ByVal doc As Rhino.RhinoDoc, ByVal DimAllOnly As Boolean)

        Dim row As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc())
        ' Evaluated before any Add call, so the Add calls below cannot change whether IdSetter06
        ' is written.
        Dim isTopology As Boolean = InstanceHolder0152.IsMorphTopology(Me)

        ' Each base call builds fresh attributes with AttributeFactory.Create from the current
        ' settings, passes the value read from this instance, and stores the result through the
        ' matching IdSetter. These setters are shared with AddAlternateObjects, so calling both
        ' leaves the results of the later call.
        IdSetter01.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder338.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        IdSetter02.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter01.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        IdSetter03.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder106.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        IdSetter04.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder083.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        IdSetter05.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter02.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))

        ' Uses the isTopology value captured at entry; IdSetter06 is also written by both other
        ' methods in this file.
        If (isTopology) Then
            IdSetter06.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder478.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        End If

        ' With DimAllOnly set, the method stops after the base group, so SingletonSlot213 keeps
        ' its previous value and IdSetter07 to IdSetter11 are not written.
        If (DimAllOnly) Then Exit Sub

        ' Stores GeometryGetter03's value in the settings before the gated Create calls run, so
        ' any of those calls that read SingletonSlot213 see this instance's value rather than an
        ' earlier one.
        SingletonSlot213.SetValue(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()), GeometryGetter03.GetValue(Me))

        ' The gate passes SingletonSlot062's value together with two booleans taken from
        ' DataTables entries 2 and 0. All five gated adds share this single result, so they are
        ' added together or not at all.
        If (FlagEvaluator.Evaluate(SingletonSlot062.GetValue(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)) Then
            ' The first two gated adds go through AttributeFactory2.Add with AttributeFactory3
            ' attributes, unlike the base group.
            IdSetter07.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometryGetter04.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            IdSetter08.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometryGetter05.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            ' The last three return to ObjectFactory.Add but take AttributeFactory4 attributes, so
            ' they differ in attributes from the base group.
            IdSetter09.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter06.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            IdSetter10.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter07.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            IdSetter11.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter08.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        End If

    End Sub

    ''' <summary>
    ''' Follows AddDefaultObjects step for step. Only the fourth base entry (Holder084 into
    ''' IdSetter12), the value written to SingletonSlot213 and the gated group (GeometryGetter09 to
    ''' 14, IdSetter13 to 17) differ. IdSetter01, 02, 03, 05 and 06 are the same setters, so a
    ''' change to one method's base group should be checked against the other.
    ''' </summary>
    Friend Sub AddAlternateObjects(ByVal doc As Rhino.RhinoDoc, ByVal DimAllOnly As Boolean)

        Dim row As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc())
        Dim isTopology As Boolean = InstanceHolder0152.IsMorphTopology(Me)

        IdSetter01.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder338.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        IdSetter02.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter01.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        IdSetter03.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder106.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        ' IdSetter12 takes the place of IdSetter04, so after this method IdSetter04 still holds
        ' whatever an earlier AddDefaultObjects call stored.
        IdSetter12.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder084.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        IdSetter05.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter02.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))

        If (isTopology) Then
            IdSetter06.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder478.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        End If

        ' Same early exit: SingletonSlot213 and IdSetter13 to IdSetter17 stay untouched when
        ' DimAllOnly is True.
        If (DimAllOnly) Then Exit Sub

        ' GeometryGetter09 replaces GeometryGetter03 here, so the settings slot holds the value
        ' from whichever of the two methods ran last.
        SingletonSlot213.SetValue(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()), GeometryGetter09.GetValue(Me))

        ' Same SingletonSlot062 gate as AddDefaultObjects, evaluated against the settings as they
        ' stand after the write above.
        If (FlagEvaluator.Evaluate(SingletonSlot062.GetValue(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)) Then
            IdSetter13.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometryGetter10.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            IdSetter14.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), GeometryGetter11.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            IdSetter15.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter12.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            IdSetter16.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter13.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            IdSetter17.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter14.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        End If

    End Sub

    ''' <summary>
    ''' Adds the IdSetter06 object unconditionally, without the IsMorphTopology check the other two
    ''' methods use, then runs three independent gates on SingletonSlot055, SingletonSlot062 and
    ''' SingletonSlot072. With DimAllOnly False, every gate passing and InstanceHolder0162 True, it
    ''' makes 1 + 4 + 20 + 1 = 26 Add calls. With InstanceHolder0162 False, the middle gate adds
    ''' nothing and the total is 6.
    ''' </summary>
    Friend Sub AddPendingObjects(ByVal doc As Rhino.RhinoDoc, ByVal DimAllOnly As Boolean)

        Dim row As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc())

        IdSetter06.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), Holder478.GetValue(Me), AttributeFactory.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))

        ' When DimAllOnly is True, the method returns after the single base object, so none of the
        ' three gates is evaluated.
        If (DimAllOnly) Then Exit Sub

        ' SelfHolder363's value goes into SingletonSlot213 before any gated Create call, matching
        ' the order in the other two methods.
        SingletonSlot213.SetValue(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()), SelfHolder363.GetValue(Me))

        ' This gate reads SingletonSlot055 instead of SingletonSlot062. All four of its adds use
        ' AttributeFactory2.Add with AttributeFactory3 attributes.
        If (FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)) Then
            IdSetter18.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder317.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            IdSetter19.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder319.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            IdSetter20.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder321.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            IdSetter21.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder323.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        End If

        ' Passing this gate is not enough: the nested InstanceHolder0162 value must also be True.
        ' If it is False, none of IdSetter22 to IdSetter41 are written and they keep their
        ' previous values.
        If (FlagEvaluator.Evaluate(SingletonSlot062.GetValue(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)) Then
            If (InstanceHolder0162.GetValue(Me)) Then
                ' Twenty adds in four blocks of five. Each block is two AttributeFactory2.Add
                ' calls with AttributeFactory3 attributes followed by three ObjectFactory.Add
                ' calls with AttributeFactory4 attributes, and each setter receives exactly one
                ' result.
                IdSetter22.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder325.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter23.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder327.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter24.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter15.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter25.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter16.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter26.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter17.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter27.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder332.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter28.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder334.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter29.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter18.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter30.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter19.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter31.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter20.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter32.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder339.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter33.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder341.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter34.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter21.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter35.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter22.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter36.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter23.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter37.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder346.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter38.SetValue(Me, AttributeFactory2.Add(DocumentAccess2.GetObjects(doc), SelfHolder348.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter39.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter24.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter40.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter25.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
                IdSetter41.SetValue(Me, ObjectFactory.Add(DocumentAccess2.GetObjects(doc), GeometryGetter26.GetValue(Me), AttributeFactory4.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
            End If
        End If

        ' Evaluated independently of the two gates above, so IdSetter42 can be written even when
        ' both earlier gates fail.
        If (FlagEvaluator.Evaluate(SingletonSlot072.GetValue(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)) Then
            ' The only call in this file that goes through AttributeCreatorAlt.Add; it still
            ' builds its attributes with AttributeFactory3.
            IdSetter42.SetValue(Me, AttributeCreatorAlt.Add(DocumentAccess2.GetObjects(doc), SelfHolder353.GetValue(Me), AttributeFactory3.Create(SingletonHolder476.GetDocumentSettings(SingletonHolder455.ActiveDoc()))))
        End If

    End Sub

End Class
