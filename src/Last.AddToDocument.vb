' Inserts the geometry held by a Last instance into a Rhino document and records the object id
' returned for each insertion back on the instance. Every insertion follows one pattern: a
' geometry slot is fetched, handed to one of several adder factories together with the object
' collection DocumentAccess2 gets from the document and an attribute set, and the result is stored
' in an id slot. All attribute sets are built from the settings object reached through
' SingletonHolder455's instance. That same settings object also supplies the flags that switch
' whole groups of insertions on or off. Inside a group, which pieces are added depends on the
' value DimensionTypeReader reads from this instance, compared against DataTables entries.
Imports Rhino

Partial Public Class Last
    ''' <summary>
    ''' Each call adds a new set of objects; nothing here removes earlier objects or checks the id
    ''' slots before adding, so two calls put two copies into the document and pass the newer ids to
    ''' the same Store calls. The geometry slots are only read here: whatever they hold at call time
    ''' is what gets added. With baseOnly True the method stops after the four base insertions. With
    ''' baseOnly False it runs through the shared setup and four independently gated groups. Those
    ''' groups can fill id slots up to 88 and the model's id slot.
    ''' </summary>
    Friend Sub AddToDocument(ByVal doc As RhinoDoc, ByVal baseOnly As Boolean)
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' This is the base group. The geometry from Holder086 and geometry slots 1 to 3 are added
        ' through ObjectFactory with AttributeFactory's attributes, filling id slots 1 to 4. These
        ' four insertions happen on every call, regardless of baseOnly, the settings flags or the
        ' dimension type. AttributeFactory.CreateAttributes and the GetSettings chain are called
        ' afresh for each insertion rather than once for the whole method.
        LastIdSlot01.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), Holder086.GetGeometry(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ' From here on the numbering is offset by one: geometry slot N is stored under id slot
        ' N+1, because id slot 1 went to the Holder086 geometry. For example, geometry slot 3 two
        ' lines below lands in id slot 4, and geometry slot 87 at the end of the method lands in
        ' id slot 88.
        LastIdSlot02.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot01.Fetch(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        LastIdSlot03.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot02.Fetch(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        LastIdSlot04.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot03.Fetch(Me), AttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ' When baseOnly is True the method ends here. SingletonSlot213 is not applied, the model
        ' curve is not added and none of the four flag-gated groups run. As a result, ModelIdSlot
        ' and id slots 5 to 88 are not touched by this call.
        If baseOnly Then Return
        ' This step runs once per full add. It passes the settings object and SelfHolder363's
        ' value for this instance to SingletonSlot213.Apply. It comes before the model curve and
        ' before every flag test that reads the same settings object.
        SingletonSlot213.Apply(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), SelfHolder363.GetValue(Me))
        ' The model curve is optional: when ModelCurveSlot on the model is Nothing, this step is
        ' skipped and ModelIdSlot keeps its value. Otherwise the curve is passed through
        ' CurveConverter4 and then added with ModelAttributeFactory's attributes. The resulting id
        ' is stored on the model object reached through the same SingletonHolder455 instance, not
        ' on this Last instance.
        If ModelCurveSlot.Fetch(SingletonHolder456.GetModel(SingletonHolder455.GetInstance())) IsNot Nothing Then ModelIdSlot.Store(SingletonHolder456.GetModel(SingletonHolder455.GetInstance()), ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(ModelCurveSlot.Fetch(SingletonHolder456.GetModel(SingletonHolder455.GetInstance()))), ModelAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ' The first optional group is gated by SingletonSlot055 of the settings.
        ' FlagEvaluator.IsEqual receives that value plus two booleans, each True when its
        ' DataTables integer entry (2 and 0) is non-zero. The group runs only when IsEqual returns
        ' True. The three later groups use the same gate shape, each with a different settings
        ' slot, so any combination of the four groups can run on one call.
        If FlagEvaluator.IsEqual(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' Every insertion in this group goes through AttributeFactory2 with
            ' OutlineAttributeFactory's attributes. Once the gate passes, geometry slots 4 to 10
            ' are always added, filling id slots 5 to 11 in order.
            LastIdSlot05.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot04.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot06.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot05.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot07.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot06.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot08.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot07.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot09.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot08.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot10.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot09.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot11.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot10.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' The inner If yields 1 when the dimension type equals DataTables double 27 and 0
            ' otherwise. Geometry slot 11 is added into id slot 12 only when that 1 or 0 equals
            ' DataTables integer 0. For example, a type equal to double 27 gives 1, so the piece
            ' needs integer 0 to equal 1. Any other type gives 0 and needs integer 0 to equal 0.
            If If(DimensionTypeReader.Read(Me) = DataTables.GetDouble(27), 1, 0) = DataTables.GetInt(0) Then LastIdSlot12.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot11.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' Doubles 58, 5 and 53 all lead to the same four insertions: geometry slots 12 to 15
            ' into id slots 13 to 16. Any other type adds none of them. Read is called again at
            ' each test and compared with exact floating-point equality, so the branch taken
            ' depends on the value returned at that test.
            If DimensionTypeReader.Read(Me) = DataTables.GetDouble(58) Then
                ' The four insertions in this branch are duplicated in the double 5 and double 53
                ' branches below. A change to which slots are added here has to be made in all
                ' three branches to keep those types consistent.
                LastIdSlot13.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot12.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot14.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot13.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot15.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot14.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot16.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot15.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(5) Then
                ' This branch for double 5 matches the double 58 branch above insertion for
                ' insertion.
                LastIdSlot13.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot12.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot14.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot13.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot15.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot14.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot16.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot15.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(53) Then
                ' This branch for double 53 matches the double 58 branch above insertion for
                ' insertion.
                LastIdSlot13.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot12.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot14.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot13.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot15.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot14.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot16.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot15.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
            ' OptionReader.IsEnabled on this instance decides the last three pieces of the group,
            ' geometry slots 16 to 18 into id slots 17 to 19. This test is independent of the
            ' dimension type.
            If OptionReader.IsEnabled(Me) Then
                LastIdSlot17.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot16.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot18.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot17.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot19.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot18.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If
        ' The second group is gated by SingletonSlot062 in the same way as the first group. It is
        ' independent of the first group's gate, so it can run even when the first group was
        ' skipped.
        If FlagEvaluator.IsEqual(SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' The group is laid out in runs of five. Each run has two outline pieces added through
            ' AttributeFactory2 with OutlineAttributeFactory's attributes, then three marker
            ' pieces added through ObjectFactory with MarkerAttributeFactory's attributes.
            ' Geometry slots 19 to 48 form six such runs, filling id slots 20 to 49 whenever the
            ' gate passes.
            LastIdSlot20.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot19.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot21.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot20.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' Marker pieces switch the adder as well as the attributes: they use ObjectFactory
            ' here, while the two outline pieces just above use AttributeFactory2. Swapping one
            ' without the other would change how the object is added, not only how it looks.
            LastIdSlot22.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot21.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot23.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot22.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot24.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot23.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' This is the second run of five, covering geometry slots 24 to 28. The same
            ' two-outline, three-marker order repeats through geometry slot 48.
            LastIdSlot25.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot24.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot26.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot25.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot27.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot26.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot28.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot27.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot29.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot28.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot30.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot29.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot31.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot30.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot32.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot31.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot33.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot32.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot34.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot33.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot35.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot34.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot36.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot35.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot37.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot36.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot38.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot37.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot39.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot38.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot40.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot39.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot41.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot40.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot42.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot41.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot43.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot42.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot44.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot43.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot45.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot44.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot46.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot45.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot47.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot46.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot48.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot47.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot49.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot48.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' The dimension type decides how many further runs of five are added. A type equal to
            ' double 27 adds nothing more, because its branch is empty and it ends the chain
            ' before the later tests. Doubles 21, 1 and 58 add two runs: geometry slots 49 to 58
            ' into id slots 50 to 59. Doubles 5 and 53 add four runs: slots 49 to 68 into id slots
            ' 50 to 69. A type matching none of these adds nothing more. For example, a type equal
            ' to double 5 gives this group 30 + 20 = 50 insertions.
            If DimensionTypeReader.Read(Me) = DataTables.GetDouble(27) Then
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(21) Then
                ' These same ten insertions appear in the branches for doubles 21, 1 and 58. They
                ' are also the first ten insertions of the double 5 and double 53 branches, so
                ' edits must be kept in step across all five.
                LastIdSlot50.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot49.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot51.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot50.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot52.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot51.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot53.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot52.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot54.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot53.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot55.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot54.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot56.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot55.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot57.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot56.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot58.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot57.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot59.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot58.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(1) Then
                ' This branch for double 1 matches the double 21 branch above insertion for
                ' insertion.
                LastIdSlot50.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot49.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot51.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot50.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot52.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot51.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot53.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot52.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot54.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot53.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot55.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot54.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot56.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot55.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot57.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot56.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot58.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot57.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot59.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot58.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(58) Then
                ' This branch for double 58 matches the double 21 branch above insertion for
                ' insertion.
                LastIdSlot50.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot49.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot51.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot50.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot52.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot51.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot53.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot52.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot54.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot53.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot55.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot54.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot56.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot55.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot57.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot56.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot58.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot57.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot59.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot58.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(5) Then
                ' The double 5 branch starts with the same ten insertions as the shorter branches
                ' and then continues with two more runs.
                LastIdSlot50.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot49.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot51.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot50.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot52.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot51.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot53.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot52.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot54.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot53.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot55.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot54.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot56.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot55.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot57.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot56.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot58.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot57.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot59.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot58.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                ' The extra two runs, geometry slots 59 to 68 into id slots 60 to 69, are added
                ' only here and in the double 53 branch. For every other type, this method does
                ' not touch those id slots.
                LastIdSlot60.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot59.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot61.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot60.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot62.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot61.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot63.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot62.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot64.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot63.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot65.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot64.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot66.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot65.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot67.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot66.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot68.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot67.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot69.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot68.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(53) Then
                ' This branch for double 53 repeats all twenty insertions of the double 5 branch
                ' in the same order.
                LastIdSlot50.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot49.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot51.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot50.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot52.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot51.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot53.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot52.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot54.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot53.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot55.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot54.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot56.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot55.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot57.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot56.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot58.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot57.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot59.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot58.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot60.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot59.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot61.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot60.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot62.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot61.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot63.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot62.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot64.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot63.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot65.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot64.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot66.Store(Me, AttributeFactory2.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot65.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot67.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot66.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot68.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot67.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot69.Store(Me, ObjectFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot68.Fetch(Me), MarkerAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
        End If
        ' The third group is gated by SingletonSlot067. Every piece in it is added through
        ' AnnotationFactory, still with OutlineAttributeFactory's attributes.
        If FlagEvaluator.IsEqual(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' Only doubles 1, 5 and 53 add anything in this chain. Double 1 adds geometry slots 69
            ' and 70 into id slots 70 and 71. Doubles 5 and 53 add geometry slots 71 and 72 into
            ' id slots 72 and 73. Types equal to doubles 27, 21 or 58 hit empty branches, so for
            ' them none of these four id slots is set. Because the branches exclude each other, at
            ' most one of the two pairs is filled on a call.
            If DimensionTypeReader.Read(Me) = DataTables.GetDouble(27) Then
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(21) Then
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(1) Then
                ' This pair is reached only for a type equal to double 1.
                LastIdSlot70.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot69.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot71.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot70.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(58) Then
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(5) Then
                ' The double 5 and double 53 branches add the same pair of pieces.
                LastIdSlot72.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot71.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot73.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot72.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(53) Then
                LastIdSlot72.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot71.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot73.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot72.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
            ' This uses the same 1-or-0 test as in the first group. The inner If is 1 when the
            ' type equals double 27 and 0 otherwise. Geometry slots 73 to 76 are added only when
            ' that result equals DataTables integer 0.
            If If(DimensionTypeReader.Read(Me) = DataTables.GetDouble(27), 1, 0) = DataTables.GetInt(0) Then
                ' These four annotation pieces fill id slots 74 to 77. They are added or skipped
                ' together.
                LastIdSlot74.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot73.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot75.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot74.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot76.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot75.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot77.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot76.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            End If
            ' The last six pieces of the group, geometry slots 77 to 82 into id slots 78 to 83,
            ' are added whenever the gate passed. The dimension type does not affect them.
            LastIdSlot78.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot77.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot79.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot78.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot80.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot79.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot81.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot80.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot82.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot81.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            LastIdSlot83.Store(Me, AnnotationFactory.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot82.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
        ' The fourth group is gated by SingletonSlot071. It adds every piece through
        ' AttributeCreatorAlt, still with OutlineAttributeFactory's attributes.
        If FlagEvaluator.IsEqual(SingletonSlot071.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' Only doubles 1 and 58 add anything in this chain. Double 1 adds geometry slot 83
            ' into id slot 84. Double 58 adds geometry slots 84 and 85 into id slots 85 and 86.
            ' The other listed types and any unlisted type add none of these pieces.
            If DimensionTypeReader.Read(Me) = DataTables.GetDouble(27) Then
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(21) Then
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(1) Then
                ' This single piece is reached only for a type equal to double 1.
                LastIdSlot84.Store(Me, AttributeCreatorAlt.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot83.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(58) Then
                ' This pair is reached only for a type equal to double 58.
                LastIdSlot85.Store(Me, AttributeCreatorAlt.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot84.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
                LastIdSlot86.Store(Me, AttributeCreatorAlt.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot85.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(5) Then
            ElseIf DimensionTypeReader.Read(Me) = DataTables.GetDouble(53) Then
            End If
            ' Negating both readings does not change whether they are equal. The inner If is
            ' therefore 1 when MeasureReader01 and MeasureReader02 return equal values for this
            ' instance, and 0 otherwise. Geometry slot 86 is added into id slot 87 only when that
            ' result equals DataTables integer 0. For example, readings 12.5 and 12.5 give 1,
            ' while 12.5 and 10 give 0. The comparison is exact, so values that differ only by
            ' rounding count as unequal.
            If If(-MeasureReader01.Read(Me) = -MeasureReader02.Read(Me), 1, 0) = DataTables.GetInt(0) Then LastIdSlot87.Store(Me, AttributeCreatorAlt.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot86.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' This is the same test with MeasureReader03 and MeasureReader04, deciding whether
            ' geometry slot 87 goes into id slot 88. It is independent of the test above, so
            ' either piece can be added without the other. Geometry slot 87 is the highest
            ' geometry slot this method reads, and id slot 88 the highest id slot it stores.
            If If(-MeasureReader03.Read(Me) = -MeasureReader04.Read(Me), 1, 0) = DataTables.GetInt(0) Then LastIdSlot88.Store(Me, AttributeCreatorAlt.AddGeometry(DocumentAccess2.GetObjects(doc), LastGeometrySlot87.Fetch(Me), OutlineAttributeFactory.CreateAttributes(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If
    End Sub
End Class
