' Adds geometry prepared on an Insert instance to the collection returned by
' DocumentAccess2.GetObjects(doc), in three variants that differ in which plane they write into
' the shared settings and which source and result slots they use. Each method first stores a plane
' through SingletonSlot213 on the settings from SingletonHolder476, then calls ObjectFactory,
' ObjectFactory2 or AttributeFactory2 with attributes built from those same settings. Each
' returned value is kept in a slot on Me or on the shared data from SingletonHolder457. Settings
' values passed through FlagEvaluator, always with the same two table-derived booleans, decide
' which groups are added. Some slots are written by more than one method, so calling several of
' them writes those slots again.
Imports Rhino
Imports Rhino.Geometry

Partial Public Class Insert

    ''' <summary>
    ''' Adds the curves prepared for this insert to the document. Before any add, it writes the
    ''' plane read from Me through PlaneAccessor1 into the settings. The result of each add goes to
    ''' its own slot so later code can find the created objects.
    ''' </summary>
    Friend Sub AddCurvesToDocument(doc As RhinoDoc, layout As Boolean)
        Dim currentSettings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' The settings are fetched again here, and it is this reference that receives the plane on
        ' the next lines.
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        Dim insertPlane As Plane = PlaneAccessor1.GetValue(Me)
        ' The plane is stored on the settings before any add below, so every attribute factory
        ' call in this method runs after the write.
        SingletonSlot213.SetValue(settings, insertPlane)

        ' The curve list in slot 427 is used only when two things hold together: the BrepSelector
        ' setting passes the ValueAdapter check with the two table-derived booleans, and the list
        ' is not Nothing. The null test matters because the count on the next line reads the list.
        Dim hasCurves As Boolean = DocumentStateChecker.Evaluate(ValueCombiner.Combine(ValueAdapter.Compare(BrepSelector.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0), SingletonSlot427.GetValue(Me) IsNot Nothing))
        ' A non-null list alone is not enough, because its count must also exceed
        ' DataTables.GetInt(0). Otherwise the single curve from CurveAccessor1 is added in the
        ' Else branch, so exactly one of the two paths adds curves.
        If hasCurves AndAlso SingletonSlot250.Count(SingletonSlot427.GetValue(Me)) > DataTables.GetInt(0) Then
            For Each curve As NurbsCurve In SingletonSlot427.GetValue(Me)
                ' Slot 428 gets one SetValue per curve in the list. If the slot holds a single
                ' value, only the last curve's result is left there after the loop.
                SingletonSlot428.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), curve, ObjectAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            Next
        Else
            ' This fallback path stores its result in slot 182, not 428, so code reading the
            ' results must check whichever slot matches the path taken.
            SingletonSlot182.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveAccessor1.GetValue(Me), ObjectAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' Reads and writes the shared data from SingletonHolder457 rather than Me. When slot 429
        ' holds a value, it is converted with CurveConverter4 and added with AttributeFactory3
        ' attributes, and the result goes back to slot 430 on that same shared data. A Nothing
        ' value skips the add and leaves slot 430 untouched.
        If SingletonSlot429.GetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance())) IsNot Nothing Then SingletonSlot430.SetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(SingletonSlot429.GetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance()))), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))

        ' Gated on the same BrepSelector setting and table booleans as the curve-list check above,
        ' but through FlagEvaluator rather than ValueAdapter.
        If FlagEvaluator.Evaluate(BrepSelector.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' Unlike the shared curve above, this one is added as it stands, with no
            ' CurveConverter4 step, and uses AttributeFactory attributes.
            If SingletonSlot431.GetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance())) IsNot Nothing Then SingletonSlot432.SetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot431.GetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance())), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' The group gated by settings slot 055 adds up to four geometry objects through
        ' AttributeFactory2.AddObject, each with AttributeReaderShort attributes.
        If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            SingletonSlot433.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor01.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot434.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor02.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot435.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor03.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' The Boolean from FlagAccessor is mapped to 1 or 0 and compared with the table value
            ' DataTables.GetInt(0). The fourth object is added only when they match.
            Dim isUnflagged As Boolean = If(FlagAccessor.GetValue(Me), 1, 0) = DataTables.GetInt(0)
            ' Slot 436 and GeometryAccessor04 are also used by AddPageObjectsToDocument, so both
            ' methods write the same result slot.
            If isUnflagged Then SingletonSlot436.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor04.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' The group gated by settings slot 062 mixes two kinds of add. Geometry accessors go
        ' through AttributeFactory2.AddObject with AttributeReaderShort attributes. Curves taken
        ' from odd-numbered slots on Me go through ObjectFactory.AddCurve with
        ' AttributeReaderShortAlt attributes.
        If FlagEvaluator.Evaluate(SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            SingletonSlot437.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor05.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot438.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor06.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' Each curve pair reads from one slot on Me and stores the add result in the
            ' next-numbered slot, for example 439 to 440 and 441 to 442.
            SingletonSlot440.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot439.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot442.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot441.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot444.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot443.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot445.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor07.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot446.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor08.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot448.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot447.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot450.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot449.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot452.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot451.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' If the slot 067 setting fails the check, the method returns here, and the last two
        ' objects are not added or stored. Because this is the final group, the early return skips
        ' nothing else.
        If Not FlagEvaluator.Evaluate(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then Return
        ' These two go through ObjectFactory2.AddObject, not AttributeFactory2.
        SingletonSlot453.SetValue(Me, ObjectFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor09.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        SingletonSlot454.SetValue(Me, ObjectFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor10.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
    End Sub

    ''' <summary>
    ''' Follows the same sequence as AddCurvesToDocument but uses PlaneAccessor2 for the plane and a
    ''' separate set of source and result slots. In the slot 055 group, it adds all four objects
    ''' with no FlagAccessor condition.
    ''' </summary>
    Friend Sub AddCurvesWithDocumentPlane(doc As RhinoDoc, layout As Boolean)
        Dim currentSettings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        Dim documentPlane As Plane = PlaneAccessor2.GetValue(Me)
        ' As in the first method, the plane is written before any add runs.
        SingletonSlot213.SetValue(settings, documentPlane)

        Dim hasCurves As Boolean = DocumentStateChecker.Evaluate(ValueCombiner.Combine(ValueAdapter.Compare(BrepSelector.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0), SingletonSlot455.GetValue(Me) IsNot Nothing))
        ' Uses the same rule as the first method: a non-null list in slot 455 with a count above
        ' DataTables.GetInt(0) is added curve by curve. Otherwise the single curve from
        ' CurveAccessor2 is added and stored in slot 183.
        If hasCurves AndAlso SingletonSlot250.Count(SingletonSlot455.GetValue(Me)) > DataTables.GetInt(0) Then
            For Each curve As NurbsCurve In SingletonSlot455.GetValue(Me)
                ' Slot 456 is written once per curve, so if it keeps one value, that value comes
                ' from the last curve.
                SingletonSlot456.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), curve, ObjectAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            Next
        Else
            SingletonSlot183.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveAccessor2.GetValue(Me), ObjectAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' Slots 457 and 458 belong to the shared SingletonHolder457 data, so the result is visible
        ' beyond this Insert instance. A Nothing source leaves slot 458 unchanged.
        If SingletonSlot457.GetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance())) IsNot Nothing Then SingletonSlot458.SetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(SingletonSlot457.GetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance()))), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))

        If FlagEvaluator.Evaluate(BrepSelector.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            ' Added without conversion and with AttributeFactory attributes, mirroring the gated
            ' add in the first method.
            If SingletonSlot459.GetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance())) IsNot Nothing Then SingletonSlot460.SetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot459.GetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance())), AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        If FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            SingletonSlot461.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor11.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot462.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor12.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot463.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor13.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' Slot 464 with GeometryAccessor14 is written again by AddPageObjectsToDocument.
            SingletonSlot464.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor14.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        If FlagEvaluator.Evaluate(SingletonSlot062.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then
            SingletonSlot465.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor15.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot466.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor16.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            ' The curves here are read from slots 467, 469 and 471 and stored in the next-numbered
            ' slots, each with AttributeReaderShortAlt attributes.
            SingletonSlot468.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot467.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot470.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot469.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot472.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot471.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot473.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor17.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot474.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor18.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot476.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot475.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot478.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot477.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
            SingletonSlot480.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), SingletonSlot479.GetValue(Me), AttributeReaderShortAlt.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        End If

        ' Returns early when the slot 067 setting fails the check, so the last two adds happen
        ' only when it passes.
        If Not FlagEvaluator.Evaluate(SingletonSlot067.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then Return
        SingletonSlot481.SetValue(Me, ObjectFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor19.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ' The source for this last object is SingletonSlot002 on Me, not a geometry accessor.
        SingletonSlot482.SetValue(Me, ObjectFactory2.AddObject(DocumentAccess2.GetObjects(doc), SingletonSlot002.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
    End Sub

    ''' <summary>
    ''' Adds the page-level objects. Instead of a plane read from the instance, it stores a plane
    ''' freshly made by PlaneFactory2.Create, then adds two curves unconditionally. Only one gate
    ''' follows, on the slot 055 setting.
    ''' </summary>
    Friend Sub AddPageObjectsToDocument(doc As RhinoDoc, layout As Boolean)
        Dim currentSettings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
        ' The plane from PlaneFactory2.Create replaces whatever plane an earlier call wrote
        ' through SingletonSlot213, because the slot belongs to the shared settings and not to
        ' this instance.
        SingletonSlot213.SetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), PlaneFactory2.Create())
        SingletonSlot184.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveAccessor3.GetValue(Me), ObjectAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        SingletonSlot175.SetValue(Me, ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveAccessor4.GetValue(Me), ObjectAttributesFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))

        ' Only the Nothing test on shared slot 483 decides this add. No settings flag is involved.
        Dim hasData As Boolean = SingletonSlot483.GetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance())) IsNot Nothing
        If hasData Then SingletonSlot484.SetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance()), ObjectFactory.AddCurve(DocumentAccess2.GetObjects(doc), CurveConverter4.Convert(SingletonSlot483.GetValue(SingletonHolder457.GetData(SingletonHolder455.GetInstance()))), AttributeFactory3.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))

        ' When the slot 055 setting fails, the method returns here, and none of the remaining
        ' objects are added.
        If Not FlagEvaluator.Evaluate(SingletonSlot055.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0) Then Return
        SingletonSlot312.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor20.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        SingletonSlot344.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor22.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        SingletonSlot376.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor23.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ' GeometryAccessor21 is added after 22 and 23, and its result lands in slot 408.
        SingletonSlot408.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor21.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ' Uses the same flag-to-table comparison as the first method. When it holds, the add below
        ' writes slot 436, which AddCurvesToDocument also writes.
        Dim isUnflagged As Boolean = If(FlagAccessor.GetValue(Me), 1, 0) = DataTables.GetInt(0)
        If isUnflagged Then SingletonSlot436.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor04.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
        ' Rewrites slot 464 using GeometryAccessor14, the same source and result slot that
        ' AddCurvesWithDocumentPlane uses.
        SingletonSlot464.SetValue(Me, AttributeFactory2.AddObject(DocumentAccess2.GetObjects(doc), GeometryAccessor14.GetValue(Me), AttributeReaderShort.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()))))
    End Sub

End Class
