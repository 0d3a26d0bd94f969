' Three Rhino commands share one opening sequence: a license check through SingletonHolder471,
' then busy and panel-lock calls and an edit-state test on the plugin's main form. EndEdit copies
' the current shape, insert and measurement parameters and their backups into value lists. It
' compares each list with its backup position by position and turns every difference into rebuild
' flags for CurveBuilder.Build. If the build reports failure, it restores all three parameter sets
' from their backups; otherwise it finishes the edit by resetting layers, selector controls and
' views. ExportInsertParameters writes insert parameters to a text file the user picks, and
' ExportLast only checks state and shows a prompt.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry

Namespace BrariRex
    ''' <summary>
    ''' Style.ScriptRunner lets this command run other commands through scripted input while it
    ''' executes; ExportInsertParameters further down is declared without this attribute.
    ''' </summary>
    <CommandStyle(Style.ScriptRunner), System.Runtime.InteropServices.Guid("c804f0a6-c557-4b62-a640-4611579ad9ba")> Public Class EndEdit
        Inherits Rhino.Commands.Command

        ''' <summary>
        ''' Holds the most recently constructed EndEdit. It stays Nothing until the constructor runs
        ''' and is overwritten if another instance is created.
        ''' </summary>
        Private Shared m_instance As EndEdit

        Public Sub New()
            m_instance = Me
        End Sub

        ''' <summary>
        ''' Returns whatever the constructor last stored, so a caller reading it before the command
        ''' object exists gets Nothing.
        ''' </summary>
        Public Shared ReadOnly Property Instance() As EndEdit
            Get
                Return m_instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                ' Rhino uses EnglishName as the command name, so the text in StringTable entry
                ' 29558 is what users type to run this command; changing that entry renames it.
                Return StringTable.GetString(29558)
            End Get
        End Property

        ''' <summary>
        ''' Returns the Result cast from IntTable.GetInt(1) on the license refusal, the editing
        ''' refusal and a failed rebuild. It returns the Result cast from IntTable.GetInt(0) only
        ''' after a successful rebuild and the full control reset.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
            ' Rebuild flags handed to CurveBuilder.Build. Each starts from the IntTable.GetInt(0)
            ' value and is switched to the IntTable.GetInt(2) value once a comparison below finds
            ' a change in a parameter set that affects it.
            Dim updateBody, updateEdges, updateLast, updateMain, updateInner, updateProfile As Boolean
            Dim shapeValues As Dictionary(Of String, Double)
            Dim shapeList As List(Of Double)
            Dim shapeBackupValues As Dictionary(Of String, Double)
            Dim shapeBackupList As List(Of Double)
            Dim insertValues As Dictionary(Of String, Double)
            Dim insertList As List(Of Double)
            Dim insertBackupValues As Dictionary(Of String, Double)
            Dim insertBackupList As List(Of Double)
            Dim dimensionValues As Dictionary(Of String, Double)
            Dim dimensionList As List(Of Double)
            Dim lookupValues As Dictionary(Of String, Double)
            Dim lookupList As List(Of Double)
            Dim dimensionBackupValues As Dictionary(Of String, Double)
            Dim dimensionBackupList As List(Of Double)
            Dim lookupBackupValues As Dictionary(Of String, Double)
            Dim lookupBackupList As List(Of Double)
            Dim layerIndex As Integer
            ' These enumerator variables are structures, so assigning Nothing gives each its
            ' default value; each is assigned again before the Finally block that disposes it.
            Dim shapeEnumerator As Dictionary(Of String, Double).ValueCollection.Enumerator = Nothing
            Dim shapeValue As Double
            Dim shapeBackupEnumerator As Dictionary(Of String, Double).ValueCollection.Enumerator = Nothing
            Dim shapeBackupValue As Double
            Dim shapeLast, shapeIndex As Integer
            Dim insertEnumerator As Dictionary(Of String, Double).ValueCollection.Enumerator = Nothing
            Dim insertValue As Double
            Dim insertBackupEnumerator As Dictionary(Of String, Double).ValueCollection.Enumerator = Nothing
            Dim insertBackupValue As Double
            Dim insertLast, insertIndex As Integer
            Dim dimensionEnumerator As Dictionary(Of String, Double).ValueCollection.Enumerator = Nothing
            Dim dimensionValue As Double
            Dim lookupEnumerator As Dictionary(Of String, Double).ValueCollection.Enumerator = Nothing
            Dim lookupValue As Double
            Dim dimensionBackupEnumerator As Dictionary(Of String, Double).ValueCollection.Enumerator = Nothing
            Dim dimensionBackupValue As Double
            Dim lookupBackupEnumerator As Dictionary(Of String, Double).ValueCollection.Enumerator = Nothing

            ' The Boolean from IsLicensed is mapped to 1 or 0 and compared with
            ' IntTable.GetInt(0). On a match the notice is shown and the command returns before
            ' touching any plugin, panel or view state.
            If If(SingletonHolder471.IsLicensed(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.GetInt(0) Then
                SingletonHolder472.ShowLicenseNotice(SingletonHolder455.GetPlugIn())
                Return CType(IntTable.GetInt(1), Rhino.Commands.Result)
            Else
                ' StateApplier.Apply runs only when the IsInitialized result maps to the same
                ' IntTable.GetInt(0) value, so every call after it works on the applied state.
                If If(PluginCheckAlt.IsInitialized(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.GetInt(0) Then StateApplier.Apply(SingletonHolder455.GetPlugIn(), doc, IntTable.GetInt(2) <> 0, IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0)
                SingletonHolder473.SetBusy(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
                SingletonHolder475.SetLocked(SingletonHolder474.GetPanel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
                ' Redraw is switched with the IntTable.GetInt(0) flag here, and each return below
                ' pairs this with a SetRedraw call using the IntTable.GetInt(2) flag.
                DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(0) <> 0)
                ' Returning here leaves the busy flag and panel lock as set just above, and switches
                ' redraw back on.
                If If(SingletonHolder477.IsEditing(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(29403), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(29280))
                    DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
                    Return CType(IntTable.GetInt(1), Rhino.Commands.Result)
                Else
                    ' The cursor state set here is reset with the IntTable.GetInt(2) flag on both
                    ' later return paths, the failed build and the success exit.
                    CursorState.SetState(IntTable.GetInt(0) <> 0)
                    ' Prepare and Reset run before SetEditMode, and the views are switched again
                    ' with the same redraw flag before any comparison starts.
                    SingletonHolder529.Prepare(SingletonHolder455.GetPlugIn(), doc)
                    SingletonHolder530.Reset(SingletonHolder455.GetPlugIn())
                    SingletonHolder534.SetEditMode(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
                    DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(0) <> 0)
                    ' All six flags start equal here. From this point only a detected difference
                    ' or one of the FlagEvaluator checks changes them, and no later step switches
                    ' a flag back.
                    updateBody = IntTable.GetInt(0) <> 0
                    updateEdges = IntTable.GetInt(0) <> 0
                    updateLast = IntTable.GetInt(0) <> 0
                    updateMain = IntTable.GetInt(0) <> 0
                    updateInner = IntTable.GetInt(0) <> 0
                    updateProfile = IntTable.GetInt(0) <> 0

                    ' ResultFiller copies the current shape parameters into a fresh dictionary,
                    ' and the loop moves its values into shapeList in the dictionary's enumeration
                    ' order. The keys are dropped, so later code can match entries only by
                    ' position.
                    shapeValues = DictionaryFactory.Create()
                    ResultFiller.Fill(SingletonHolder535.GetShapeParameters(SingletonHolder455.GetPlugIn()), shapeValues)
                    shapeList = DoubleListFactory.Create()
                    Try
                        shapeEnumerator = ValueEnumeratorFactory.Create(DictionaryValuesReader.GetValues(shapeValues))
                        While ValueEnumeratorMover.MoveNext(shapeEnumerator)
                            shapeValue = CDbl(ValueEnumeratorReader.Current(shapeEnumerator))
                            VectorAppender.Append(shapeList, shapeValue)
                        End While
                    Finally
                        shapeEnumerator.Dispose()
                    End Try

                    ' The backup goes through the same ResultFiller and copy loop. The positional
                    ' comparison therefore relies on both dictionaries enumerating their values in
                    ' matching order.
                    shapeBackupValues = DictionaryFactory.Create()
                    ResultFiller.Fill(ShapeParameterBackup.GetBackup(SingletonHolder455.GetPlugIn()), shapeBackupValues)
                    shapeBackupList = DoubleListFactory.Create()
                    Try
                        shapeBackupEnumerator = ValueEnumeratorFactory.Create(DictionaryValuesReader.GetValues(shapeBackupValues))
                        While ValueEnumeratorMover.MoveNext(shapeBackupEnumerator)
                            shapeBackupValue = CDbl(ValueEnumeratorReader.Current(shapeBackupEnumerator))
                            VectorAppender.Append(shapeBackupList, shapeBackupValue)
                        End While
                    Finally
                        shapeBackupEnumerator.Dispose()
                    End Try

                    ' The loop runs from IntTable.GetInt(0) to the shape list count minus
                    ' IntTable.GetInt(2), stepping by IntTable.GetInt(2), so its length follows
                    ' the current list, not the backup. For current values 10.0, 4.0, 2.5 against
                    ' backup values 10.0, 4.5, 2.5, only the middle pair differs, and that
                    ' switches updateMain and updateBody. A later equal pair leaves them switched.
                    shapeLast = ListCounter.Count(shapeList) - IntTable.GetInt(2)
                    For shapeIndex = IntTable.GetInt(0) To shapeLast Step IntTable.GetInt(2)
                        If If(ListItemReader.GetItem(shapeList, shapeIndex) = ListItemReader.GetItem(shapeBackupList, shapeIndex), 1, 0) = IntTable.GetInt(0) Then
                            updateMain = IntTable.GetInt(2) <> 0
                            updateBody = IntTable.GetInt(2) <> 0
                        End If
                    Next
                    ' Whether or not anything differed, updateMain is also switched when
                    ' FlagEvaluator returns True for the value ExtendedFlagReader reads from the
                    ' main form; the same test later forces updateInner and updateProfile.
                    If FlagEvaluator.Evaluate(ExtendedFlagReader.Read(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0) Then updateMain = IntTable.GetInt(2) <> 0

                    ' Insert parameters are copied into lists the same way, first from the live
                    ' set and then from InsertParameterBackup, both through InsertParameterReader.
                    insertValues = DictionaryFactory.Create()
                    InsertParameterReader.Fill(SingletonHolder457.GetInsertParameters(SingletonHolder455.GetPlugIn()), insertValues)
                    insertList = DoubleListFactory.Create()
                    Try
                        insertEnumerator = ValueEnumeratorFactory.Create(DictionaryValuesReader.GetValues(insertValues))
                        While ValueEnumeratorMover.MoveNext(insertEnumerator)
                            insertValue = CDbl(ValueEnumeratorReader.Current(insertEnumerator))
                            VectorAppender.Append(insertList, insertValue)
                        End While
                    Finally
                        insertEnumerator.Dispose()
                    End Try

                    insertBackupValues = DictionaryFactory.Create()
                    InsertParameterReader.Fill(InsertParameterBackup.GetBackup(SingletonHolder455.GetPlugIn()), insertBackupValues)
                    insertBackupList = DoubleListFactory.Create()
                    Try
                        insertBackupEnumerator = ValueEnumeratorFactory.Create(DictionaryValuesReader.GetValues(insertBackupValues))
                        While ValueEnumeratorMover.MoveNext(insertBackupEnumerator)
                            insertBackupValue = CDbl(ValueEnumeratorReader.Current(insertBackupEnumerator))
                            VectorAppender.Append(insertBackupList, insertBackupValue)
                        End While
                    Finally
                        insertBackupEnumerator.Dispose()
                    End Try

                    insertLast = ListCounter.Count(insertList) - IntTable.GetInt(2)
                    For insertIndex = IntTable.GetInt(0) To insertLast Step IntTable.GetInt(2)
                        ' A changed insert value always switches updateInner. It switches
                        ' updateBody and updateMain only when FlagSettingsReader.IsSet returns
                        ' True for the current measurements, so with that setting off an insert
                        ' change leaves those two flags alone.
                        If If(ListItemReader.GetItem(insertList, insertIndex) = ListItemReader.GetItem(insertBackupList, insertIndex), 1, 0) = IntTable.GetInt(0) Then
                            updateInner = IntTable.GetInt(2) <> 0
                            If FlagSettingsReader.IsSet(SingletonHolder456.GetMeasurements(SingletonHolder455.GetPlugIn())) Then
                                updateBody = IntTable.GetInt(2) <> 0
                                updateMain = IntTable.GetInt(2) <> 0
                            End If
                        End If
                    Next
                    If FlagEvaluator.Evaluate(ExtendedFlagReader.Read(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0) Then updateInner = IntTable.GetInt(2) <> 0

                    ' The measurements are read twice, once through DimensionCollector and once
                    ' through DocumentLookup, giving two separate value lists; each is compared
                    ' below with the list built the same way from MeasurementBackup.
                    dimensionValues = DictionaryFactory.Create()
                    DimensionCollector.Collect(SingletonHolder456.GetMeasurements(SingletonHolder455.GetPlugIn()), dimensionValues)
                    dimensionList = DoubleListFactory.Create()
                    Try
                        dimensionEnumerator = ValueEnumeratorFactory.Create(DictionaryValuesReader.GetValues(dimensionValues))
                        While ValueEnumeratorMover.MoveNext(dimensionEnumerator)
                            dimensionValue = CDbl(ValueEnumeratorReader.Current(dimensionEnumerator))
                            VectorAppender.Append(dimensionList, dimensionValue)
                        End While
                    Finally
                        dimensionEnumerator.Dispose()
                    End Try

                    lookupValues = DictionaryFactory.Create()
                    DocumentLookup.Collect(SingletonHolder456.GetMeasurements(SingletonHolder455.GetPlugIn()), lookupValues)
                    lookupList = DoubleListFactory.Create()
                    Try
                        lookupEnumerator = ValueEnumeratorFactory.Create(DictionaryValuesReader.GetValues(lookupValues))
                        While ValueEnumeratorMover.MoveNext(lookupEnumerator)
                            lookupValue = CDbl(ValueEnumeratorReader.Current(lookupEnumerator))
                            VectorAppender.Append(lookupList, lookupValue)
                        End While
                    Finally
                        lookupEnumerator.Dispose()
                    End Try

                    dimensionBackupValues = DictionaryFactory.Create()
                    DimensionCollector.Collect(MeasurementBackup.GetBackup(SingletonHolder455.GetPlugIn()), dimensionBackupValues)
                    dimensionBackupList = DoubleListFactory.Create()
                    Try
                        dimensionBackupEnumerator = ValueEnumeratorFactory.Create(DictionaryValuesReader.GetValues(dimensionBackupValues))
                        While ValueEnumeratorMover.MoveNext(dimensionBackupEnumerator)
                            dimensionBackupValue = CDbl(ValueEnumeratorReader.Current(dimensionBackupEnumerator))
                            VectorAppender.Append(dimensionBackupList, dimensionBackupValue)
                        End While
                    Finally
                        dimensionBackupEnumerator.Dispose()
                    End Try

                    lookupBackupValues = DictionaryFactory.Create()
                    DocumentLookup.Collect(MeasurementBackup.GetBackup(SingletonHolder455.GetPlugIn()), lookupBackupValues)
                    lookupBackupList = DoubleListFactory.Create()
                    Dim lookupBackupValue As Double
                    Try
                        lookupBackupEnumerator = ValueEnumeratorFactory.Create(DictionaryValuesReader.GetValues(lookupBackupValues))
                        While ValueEnumeratorMover.MoveNext(lookupBackupEnumerator)
                            lookupBackupValue = CDbl(ValueEnumeratorReader.Current(lookupBackupEnumerator))
                            VectorAppender.Append(lookupBackupList, lookupBackupValue)
                        End While
                    Finally
                        lookupBackupEnumerator.Dispose()
                    End Try

                    ' A changed dimension value switches all six flags, the widest rebuild this
                    ' method can request.
                    Dim dimensionLast As Integer = ListCounter.Count(dimensionList) - IntTable.GetInt(2)
                    Dim dimensionIndex As Integer
                    For dimensionIndex = IntTable.GetInt(0) To dimensionLast Step IntTable.GetInt(2)
                        If If(ListItemReader.GetItem(dimensionList, dimensionIndex) = ListItemReader.GetItem(dimensionBackupList, dimensionIndex), 1, 0) = IntTable.GetInt(0) Then
                            updateLast = IntTable.GetInt(2) <> 0
                            updateProfile = IntTable.GetInt(2) <> 0
                            updateEdges = IntTable.GetInt(2) <> 0
                            updateInner = IntTable.GetInt(2) <> 0
                            updateBody = IntTable.GetInt(2) <> 0
                            updateMain = IntTable.GetInt(2) <> 0
                        End If
                    Next
                    ' A changed lookup value switches updateLast, updateProfile, updateBody,
                    ' updateInner and updateMain but not updateEdges. A change found only in the
                    ' lookup list therefore leaves the edge flag where the earlier steps put it.
                    Dim lookupLast As Integer = ListCounter.Count(lookupList) - IntTable.GetInt(2)
                    For lookupIndex As Integer = IntTable.GetInt(0) To lookupLast Step IntTable.GetInt(2)
                        If If(ListItemReader.GetItem(lookupList, lookupIndex) = ListItemReader.GetItem(lookupBackupList, lookupIndex), 1, 0) = IntTable.GetInt(0) Then
                            updateLast = IntTable.GetInt(2) <> 0
                            updateProfile = IntTable.GetInt(2) <> 0
                            updateBody = IntTable.GetInt(2) <> 0
                            updateInner = IntTable.GetInt(2) <> 0
                            updateBody = IntTable.GetInt(2) <> 0
                            updateMain = IntTable.GetInt(2) <> 0
                        End If
                    Next
                    ' After both measurement comparisons, the FlagEvaluator test on the
                    ' ExtendedFlagReader value can still force updateProfile.
                    If FlagEvaluator.Evaluate(ExtendedFlagReader.Read(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0) Then updateProfile = IntTable.GetInt(2) <> 0

                    ' CurveBuilder.Build receives the six flags between fixed arguments taken from
                    ' IntTable.GetInt(0). Its Boolean result, mapped to 1 or 0, selects the
                    ' failure branch when it equals IntTable.GetInt(0).
                    If If(CurveBuilder.Build(doc, IntTable.GetInt(0) <> 0, updateLast, updateProfile, updateEdges, updateInner, updateBody, updateMain, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0), 1, 0) = IntTable.GetInt(0) Then
                        SingletonHolder478.ShowMessage(StringTable.GetString(29111), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(29280))
                        ' The failure branch restores the measurements, insert parameters and
                        ' shape parameters in turn, each from the value its Copier returns for the
                        ' backup. Each restore comes before its two appliers, because the appliers
                        ' fetch the set through the plugin getters and must see the restored
                        ' values.
                        MeasurementRestorer.Restore(SingletonHolder455.GetPlugIn(), MeasurementCopier.Copy(MeasurementBackup.GetBackup(SingletonHolder455.GetPlugIn())))
                        MeasurementApplierA.Apply(SingletonHolder456.GetMeasurements(SingletonHolder455.GetPlugIn()), doc)
                        MeasurementApplierB.Apply(SingletonHolder456.GetMeasurements(SingletonHolder455.GetPlugIn()), doc)
                        InsertParameterRestorer.Restore(SingletonHolder455.GetPlugIn(), InsertParameterCopier.Copy(InsertParameterBackup.GetBackup(SingletonHolder455.GetPlugIn())))
                        InsertParameterApplierA.Apply(SingletonHolder457.GetInsertParameters(SingletonHolder455.GetPlugIn()), doc)
                        InsertParameterApplierB.Apply(SingletonHolder457.GetInsertParameters(SingletonHolder455.GetPlugIn()), doc)
                        ShapeParameterRestorer.Restore(SingletonHolder455.GetPlugIn(), ShapeParameterCopier.Copy(ShapeParameterBackup.GetBackup(SingletonHolder455.GetPlugIn())))
                        ShapeParameterApplierA.Apply(SingletonHolder535.GetShapeParameters(SingletonHolder455.GetPlugIn()), doc)
                        ShapeParameterApplierB.Apply(SingletonHolder535.GetShapeParameters(SingletonHolder455.GetPlugIn()), doc)
                        DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
                        ' The prompt is gated on DocumentStateChecker's verdict on ValueCombiner's
                        ' result. That result combines the ValueAdapter comparison of the main
                        ' form's ElementReader value with a test that the ObjectKindResolver count
                        ' is below IntTable.GetInt(4).
                        If DocumentStateChecker.IsTrue(ValueCombiner.Combine(ValueAdapter.Compare(ElementReader.Read(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0), CountReader.Count(ObjectKindResolver.Resolve(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn()))) < IntTable.GetInt(4))) Then CommandPrompt2.Show(StringTable.GetString(28808), IntTable.GetInt(2) <> 0)
                        CursorState.SetState(IntTable.GetInt(2) <> 0)
                        ' After restoring, the command returns the same Result as the license and
                        ' editing exits, with the cursor already reset on the line before.
                        Return CType(IntTable.GetInt(1), Rhino.Commands.Result)
                    Else
                        ' On success SetEditMode is called again with the same flag as at the
                        ' start of this branch. The LayerNameMapperA control then gets the
                        ' IntTable.GetInt(2) flag and ObjectSetter.Apply; the reset further down
                        ' gives it the IntTable.GetInt(0) flag.
                        SingletonHolder534.SetEditMode(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
                        ObjectFlagWriter.Write(LayerNameMapperA.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(2) <> 0)
                        ObjectSetter.Apply(LayerNameMapperA.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        ' VB And evaluates both operands, so ItemTextReader and CountReader both
                        ' run. The move happens only when comparing the first resolved item's text
                        ' with StringTable entry 28894 returns IntTable.GetInt(0) and the resolved
                        ' count equals IntTable.GetInt(2).
                        If SingletonHolder574.Compare(ItemTextReader.Read(ObjectKindResolver.Resolve(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0)), StringTable.GetString(28894), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) And CountReader.Count(ObjectKindResolver.Resolve(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn()))) = IntTable.GetInt(2) Then
                            ' The translation is built from IntTable.GetDouble(13) twice and
                            ' IntTable.GetDouble(121). It is applied to the document objects whose
                            ' ids come from SingletonHolder479's target.
                            Dim translation As Rhino.Geometry.Transform = TranslationFactory.Create(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(121))
                            ObjectTransformer.Apply(DocumentAccess2.GetObjects(doc), ObjectIdReader.GetIds(SingletonHolder479.GetTarget(SingletonHolder455.GetPlugIn())), translation, IntTable.GetInt(2) <> 0)
                        End If
                        MaterialStatusWriter.SetStatus(MaterialStatusReader.Get(doc), IntTable.GetInt(2) <> 0)
                        DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
                        ' The layer index is looked up once by the name in StringTable entry
                        ' 28724, before the Try, and that same index goes to whichever layer
                        ' applier runs.
                        layerIndex = LayerIndexFinder.Find(DocumentReader.GetLayers(doc), StringTable.GetString(28724))
                        ' Any exception from the condition or either layer applier goes to
                        ' ErrorLogger.Log, then ErrorRecovery.Reset runs. The method then carries
                        ' on with the control resets, so a layer failure does not end the command
                        ' early.
                        Try
                            If DocumentStateChecker.IsTrue(ValueCombiner.Combine(ValueAdapter.Compare(ElementReader.Read(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0), CountReader.Count(ObjectKindResolver.Resolve(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn()))) = IntTable.GetInt(2))) Then
                                ' LayoutModeChecker decides between LayerApplierA and
                                ' LayerApplierB; both receive the same layer table, index,
                                ' SingletonHolder532 target and IntTable.GetInt(0) flag.
                                If LayoutModeChecker.IsActive(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())) Then
                                    LayerApplierA.Apply(DocumentReader.GetLayers(doc), layerIndex, SingletonHolder532.GetTarget(SingletonHolder455.GetPlugIn()), IntTable.GetInt(0) <> 0)
                                Else
                                    LayerApplierB.Apply(DocumentReader.GetLayers(doc), layerIndex, SingletonHolder532.GetTarget(SingletonHolder455.GetPlugIn()), IntTable.GetInt(0) <> 0)
                                End If
                            End If
                        Catch ex As System.Exception
                            ErrorLogger.Log(ex)
                            ErrorRecovery.Reset()
                        End Try
                        ' This prompt depends on ConditionBuilder combining the ValueAdapter
                        ' comparison of the ExtendedFlagReader value with whether the resolved
                        ' object kind matches StringTable entry 28672.
                        If DocumentStateChecker.IsTrue(ConditionBuilder.Combine(ValueAdapter.Compare(ExtendedFlagReader.Read(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(2) <> 0, IntTable.GetInt(0) <> 0), KeyMatcher.Matches(ObjectKindResolver.Resolve(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), StringTable.GetString(28672)))) Then CommandPrompt2.Show(StringTable.GetString(28772), IntTable.GetInt(2) <> 0)
                        ' Each control gets the IntTable.GetInt(0) flag through FlagSetter and
                        ' then ObjectSetter.Apply, and each pair keeps that order.
                        ' LayerNameMapperA goes through this reset too, after its earlier change
                        ' above.
                        FlagSetter.SetFlag(CurveSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(CurveSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(SurfaceSelector2.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(SurfaceSelector2.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(SolidSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(SolidSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(EntitySelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(EntitySelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(ViewSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(ViewSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(GroupSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(GroupSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(TextSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(TextSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(PointSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(PointSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(HatchSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(HatchSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(TextStyleSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(TextStyleSelector.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(ControlSelectorA.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(ControlSelectorA.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(ControlSelectorB.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(ControlSelectorB.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(ControlSelectorC.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(ControlSelectorC.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(ControlSelectorD.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(ControlSelectorD.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(ControlSelectorE.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(ControlSelectorE.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(LayerNameMapperD.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(LayerNameMapperD.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(LayerNameMapperA.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(LayerNameMapperA.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        FlagSetter.SetFlag(LayerNameMapperC.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Apply(LayerNameMapperC.GetControl(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn())))
                        ' PanelRefresher runs once, after all eighteen controls have been reset
                        ' and applied.
                        PanelRefresher.Refresh()
                        ' The view controls are switched with the IntTable.GetInt(0) flag, and the
                        ' main form's selection is cleared by passing Nothing.
                        ViewControls.SetEnabled(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn()), IntTable.GetInt(0) <> 0)
                        SelectionSetter.SetSelection(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn()), Nothing)
                        CommandPrompt2.Show(StringTable.GetString(3859), IntTable.GetInt(0) <> 0)
                        ' SetRedraw with the IntTable.GetInt(2) flag comes before
                        ' SingletonHolder572.Redraw, so the explicit redraw sees the restored
                        ' setting.
                        DisplayRefresher.SetRedraw(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
                        SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                        CursorState.SetState(IntTable.GetInt(2) <> 0)
                        ' Only this path returns the Result cast from IntTable.GetInt(0).
                        Return CType(IntTable.GetInt(0), Rhino.Commands.Result)
                    End If
                End If
            End If
        End Function
    End Class

    ''' <summary>
    ''' Declared without a CommandStyle attribute, unlike EndEdit and ExportLast.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("019a42ed-069d-45f6-af96-793249ae7987")> Public Class ExportInsertParameters
        Inherits Rhino.Commands.Command

        ''' <summary>
        ''' Uses the same self-registering pattern as EndEdit: the constructor stores each new
        ''' instance and Instance returns the latest one.
        ''' </summary>
        Private Shared m_instance As ExportInsertParameters

        Public Sub New()
            m_instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As ExportInsertParameters
            Get
                Return m_instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                ' The command name users type comes from StringTable entry 29003.
                Return StringTable.GetString(29003)
            End Get
        End Property

        ''' <summary>
        ''' After the license, mode and editing checks, it synchronises insert parameters with the
        ''' measurements, asks for a file and writes one line per kept parameter. A cancelled dialog
        ''' or missing writer ends the command with Success.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
            Dim parameters As Dictionary(Of String, Double)
            Dim dialog As System.Windows.Forms.SaveFileDialog
            Dim editing, accepted As Boolean
            Dim writer As System.IO.StreamWriter
            Dim entry As KeyValuePair(Of String, Double)
            Dim entryEnumerator As Dictionary(Of String, Double).Enumerator = Nothing

            If If(SingletonHolder471.IsLicensed(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.GetInt(0) Then
                SingletonHolder472.ShowLicenseNotice(SingletonHolder455.GetPlugIn())
                Return CType(IntTable.GetInt(1), Rhino.Commands.Result)
            End If
            ' Whenever SingletonHolder574.Compare of the plugin mode against StringTable entry
            ' 28869 gives anything but IntTable.GetInt(0), the command returns Success with no
            ' message. This happens before any busy or lock change.
            If SingletonHolder574.Compare(SingletonHolder573.GetMode(SingletonHolder455.GetPlugIn()), StringTable.GetString(28869), IntTable.GetInt(0) <> 0) <> IntTable.GetInt(0) Then Return Rhino.Commands.Result.Success
            SingletonHolder473.SetBusy(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
            ' IsEditing is read before the panel lock is set, so the lock is applied even when the
            ' editing check then returns.
            editing = SingletonHolder477.IsEditing(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn()))
            SingletonHolder475.SetLocked(SingletonHolder474.GetPanel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
            If editing Then
                SingletonHolder478.ShowMessage(StringTable.GetString(28883), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
                Return CType(IntTable.GetInt(1), Rhino.Commands.Result)
            End If
            ' And evaluates all three validators every time. The message and refusal happen only
            ' when all three results map to IntTable.GetInt(0), so one passing validator is enough
            ' to continue.
            If If(DocumentValidator.IsValid(doc), 1, 0) = IntTable.GetInt(0) And If(DocumentCheck.IsValid(doc), 1, 0) = IntTable.GetInt(0) And If(DocumentTolerancesChecker.IsValid(doc), 1, 0) = IntTable.GetInt(0) Then
                SingletonHolder478.ShowMessage(StringTable.GetString(28677), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
                Return CType(IntTable.GetInt(1), Rhino.Commands.Result)
            End If

            ' CurveSelectionHelper and ParameterSynchronizer update the insert parameters before
            ' they are read. The file therefore holds the updated values, not those in place when
            ' the command started.
            CurveSelectionHelper.Update(SingletonHolder479.GetTarget(SingletonHolder455.GetPlugIn()), SingletonHolder456.GetMeasurements(SingletonHolder455.GetPlugIn()), SingletonHolder457.GetInsertParameters(SingletonHolder455.GetPlugIn()))
            ParameterSynchronizer.Sync(SingletonHolder457.GetInsertParameters(SingletonHolder455.GetPlugIn()), SingletonHolder456.GetMeasurements(SingletonHolder455.GetPlugIn()))
            parameters = DictionaryFactory.Create()
            InsertParameterReader.Fill(SingletonHolder457.GetInsertParameters(SingletonHolder455.GetPlugIn()), parameters)

            ' The dialog from FileDialogFactory gets a default name, the filter selected by
            ' IntTable.GetInt(4), an overwrite prompt and a title before it is shown.
            dialog = FileDialogFactory.Create()
            FileDialogDefaultNameSetter.SetFileName(dialog, StringTable.GetString(4027))
            FileDialogFilterSetter.SetFilter(dialog, IntTable.GetInt(4))
            FileDialogOverwriteSetter.SetOverwritePrompt(dialog, IntTable.GetInt(2) <> 0)
            FileDialogTitleSetter.SetTitle(dialog, StringTable.GetString(3894))
            ' The dialog result is cast to Integer and compared with IntTable.GetInt(2); any other
            ' result returns Success with nothing written.
            accepted = CInt(FileDialogResultReader.Show(dialog)) = IntTable.GetInt(2)
            If Not accepted Then Return Rhino.Commands.Result.Success

            ' StreamFactory opens the file chosen in the dialog. If the writer comes back Nothing,
            ' the command ends with Success and writes nothing.
            writer = StreamWriterFactory.Create(StreamFactory.Open(dialog))
            If writer Is Nothing Then Return Rhino.Commands.Result.Success
            ' The StringTable header line is written before any parameter line.
            StreamLineWriter.WriteLine(writer, StringTable.GetString(3850))
            Try
                entryEnumerator = DictionaryEnumeratorFactory.Create(parameters)
                While EnumeratorMoveChecker.MoveNext(entryEnumerator)
                    entry = EnumeratorCurrentReader.Current(entryEnumerator)
                    ' Entries whose value equals IntTable.GetDouble(13) are skipped; any other
                    ' entry becomes one line joining its key, StringTable entry 3704 and
                    ' NumberFormatter's text for the value. For a key Width with value 3.5, the
                    ' line is Width, then that separator text, then the formatted 3.5. Lines
                    ' follow the dictionary's enumeration order.
                    If If(EntryValueReader.Value(entry) = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then StreamLineWriter.WriteLine(writer, TextFormatter2.Join(EntryKeyReader.Key(entry), StringTable.GetString(3704), NumberFormatter.Format(EntryValueReader.Value(entry))))
                End While
            Finally
                ' The dictionary enumerator is disposed even if a write throws inside the loop.
                entryEnumerator.Dispose()
            End Try
            StreamCloser.Close(writer)
            Return Rhino.Commands.Result.Success
        End Function
    End Class

    ''' <summary>
    ''' ExportLast has the same ScriptRunner style and self-registering Instance pattern as EndEdit.
    ''' </summary>
    <CommandStyle(Style.ScriptRunner), System.Runtime.InteropServices.Guid("ec3f8676-698b-4bde-afab-cbbe338a40ef")> Public Class ExportLast
        Inherits Rhino.Commands.Command

        Private Shared m_instance As ExportLast

        Public Sub New()
            m_instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As ExportLast
            Get
                Return m_instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                ' The command name users type comes from StringTable entry 3378.
                Return StringTable.GetString(3378)
            End Get
        End Property

        ''' <summary>
        ''' Runs the shared license, mode and editing checks and then only shows a command prompt;
        ''' it reads no parameters and writes no file.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As RhinoDoc, ByVal mode As Rhino.Commands.RunMode) As Rhino.Commands.Result
            Dim editing As Boolean

            If If(SingletonHolder471.IsLicensed(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.GetInt(0) Then
                SingletonHolder472.ShowLicenseNotice(SingletonHolder455.GetPlugIn())
                Return CType(IntTable.GetInt(1), Rhino.Commands.Result)
            End If
            ' The mode is compared with StringTable entry 1808, not the entry
            ' ExportInsertParameters uses. Any result other than IntTable.GetInt(0) returns
            ' Success silently, before the busy flag is touched.
            If SingletonHolder574.Compare(SingletonHolder573.GetMode(SingletonHolder455.GetPlugIn()), StringTable.GetString(1808), IntTable.GetInt(0) <> 0) <> IntTable.GetInt(0) Then Return Rhino.Commands.Result.Success
            SingletonHolder473.SetBusy(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)
            editing = SingletonHolder477.IsEditing(SingletonHolder476.GetMainForm(SingletonHolder455.GetPlugIn()))
            SingletonHolder475.SetLocked(SingletonHolder474.GetPanel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
            ' The editing check comes after the busy and lock calls, so both stay as set when this
            ' refusal returns.
            If editing Then
                SingletonHolder478.ShowMessage(StringTable.GetString(1902), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
                Return CType(IntTable.GetInt(1), Rhino.Commands.Result)
            End If
            CommandPrompt2.Show(StringTable.GetString(1613), IntTable.GetInt(0) <> 0)
            ' Only when every check passes does the command show the prompt and return the Result
            ' cast from IntTable.GetInt(0).
            Return CType(IntTable.GetInt(0), Rhino.Commands.Result)
        End Function
    End Class
End Namespace
