' Three Rhino commands reach shared plugin state through SingletonHolder455.GetInstance() and work
' on the Last, Insert, Bottom and document-settings objects it hands out. Each command keeps its
' latest instance in a shared field and takes its typed name from StringTable. Each RunCommand
' opens with the same licence test and returns early with a message when it fails. After that
' test, PrintPrepOrthotics only looks up another command by Guid and runs it as a script.
' RebuildFootwear resets panels and views, runs CurveBuilder.Build, then either recreates and
' registers the last, insert and bottom, or pushes document settings through a fixed series of
' selectors and writers. Establish prompts for a toggle and stores a picked object's geometry in
' one of four foot slots of the Last; on one path it also derives BackPoint and FrontPoint along a
' projected curve.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.Input.Custom
Imports Rhino.DocObjects
Imports Rhino.UI


Namespace BrariRex
    ''' <summary>
    ''' The Guid attribute gives Rhino a stable command id. ScriptRunner style is what allows
    ''' RunCommand to call RhinoApp.RunScript; without it, Rhino rejects the nested script.
    ''' </summary>
    <System.Runtime.InteropServices.Guid("796d7c96-15c9-4357-918a-00bd0ccff04b"), CommandStyle(Style.ScriptRunner)>
    Public Class PrintPrepOrthotics
        Inherits Command

        ''' <summary>
        ''' Set by the constructor, so Instance returns the most recently constructed object and
        ''' stays Nothing until Rhino has created the command.
        ''' </summary>
        Private Shared _instance As PrintPrepOrthotics

        Public Sub New()
            _instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As PrintPrepOrthotics
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                ' The command name is read from string table index 5534... rather, index 6571, not
                ' written inline, so changing that entry renames the command.
                Return StringTable.GetString(6571)
            End Get
        End Property

        ''' <summary>
        ''' No file gives this command its work. PrintPrepOrthotic (the command with this Guid)
        ''' already prepares the orthotic for printing, so after the licence check this runs it.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As Rhino.RhinoDoc, ByVal mode As RunMode) As Result
            ' The licence result is turned into 1 or 0 and compared with integer table entry 0. On
            ' a match the licence message is shown and the command fails before doing any work.
            If If(SingletonHolder471.IsLicensed(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder472.ShowLicenseMessage(SingletonHolder455.GetInstance())
                Return Result.Failure
            End If
            ' Passing True asks for the English name registered for that Guid. The IsNullOrEmpty
            ' check below covers the case where no such command is found.
            Dim name As String = Command.LookupCommandName(New Guid("435aaab2-4550-497e-992e-7d30ddf10901"), True)
            ' The underscore prefix makes Rhino take the name as an English command name whatever
            ' the interface language. Echo is off, and a False from RunScript is reported as
            ' Failure.
            If String.IsNullOrEmpty(name) OrElse Not RhinoApp.RunScript("_" & name, False) Then Return Result.Failure
            Return Result.Success
        End Function
    End Class

    <System.Runtime.InteropServices.Guid("ccb0c489-1af6-48aa-b33d-eb923fd2e39b"), CommandStyle(Style.ScriptRunner)>
    Public Class RebuildFootwear
        Inherits Command

        Private Shared _instance As RebuildFootwear

        ''' <summary>
        ''' Same registration pattern as PrintPrepOrthotics: each new instance replaces the shared
        ''' one.
        ''' </summary>
        Public Sub New()
            _instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As RebuildFootwear
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                ' The typed command name comes from string table index 5534.
                Return StringTable.GetString(5534)
            End Get
        End Property

        ''' <summary>
        ''' The licence check, UI lockdown, model normalisation and view setup run in a fixed order
        ''' before CurveBuilder.Build chooses between two endings. Early exits return Result values
        ''' cast from table entries rather than named enum members, so each return's meaning depends
        ''' on those entries.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As Rhino.RhinoDoc, ByVal mode As RunMode) As Result
            ' Fails with the value cast from table entry 1, whereas PrintPrepOrthotics returns
            ' Result.Failure directly.
            If If(SingletonHolder471.IsLicensed(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder472.ShowLicenseMessage(SingletonHolder455.GetInstance())
                Return CType(DataTables.GetInt(1), Result)
            Else
                ' When the plugin object's readiness, as 1 or 0, equals entry 0, StateApplier
                ' prepares it for this document with flags from entries 2, 2 and 0. Establish
                ' makes the same call with all three flags from entry 0.
                If If(PluginCheckAlt.IsReady(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0) Then StateApplier.Apply(SingletonHolder455.GetInstance(), doc, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0)
                ' The busy flag and panel visibility change before any model is touched, so they
                ' are already changed if a later step throws.
                SingletonHolder473.SetBusy(SingletonHolder455.GetInstance(), DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetVisible(SingletonHolder474.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                ' The text from GetMode is compared with string 5452. An integer result equal to
                ' entry 0 selects the branch that rebinds the list control from setting 5277 and
                ' sets the panel's enabled state.
                If SingletonHolder574.Compare(SingletonHolder573.GetMode(SingletonHolder455.GetInstance()), StringTable.GetString(5452), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                    ChartBinder.Bind(ListControlReader.GetControl(SingletonHolder455.GetInstance().m_UserControl), IntFormatter.Format(SettingValueReader.ReadValue(StringTable.GetString(5277))))
                    ' The two branches differ only in which table entry supplies the enabled flag;
                    ' the choice depends on whether the current Last reports an object.
                    If If(ObjectTypeChecks.HasObject(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
                        EnabledSetter.SetEnabled(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    Else
                        EnabledSetter.SetEnabled(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                    End If
                End If
                ' The button is set from entry 0 here. Every exit below (the catch and both
                ' endings of the Build test) sets it again from entry 2, so any new return added
                ' below must do the same or the button keeps the entry-0 state.
                ButtonStateSetter.SetEnabled(DataTables.GetInt(0) <> 0)
                ' The models are read once into locals. lastModel is replaced in the Build-match
                ' branch, while the insert and bottom there are re-read through their holders
                ' after the assigners run.
                Dim lastModel As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
                Dim insertModel As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetInstance())
                Dim bottomModel As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetInstance())
                Dim footModel As Foot = SingletonHolder479.GetFoot(SingletonHolder455.GetInstance())
                Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
                Try
                    ' The conversion serves as a probe. If it throws, the button is set from entry
                    ' 2 and the command returns the entry-1 result before anything on the Last
                    ' changes.
                    If BrepArrayConverter.Convert(lastModel) Is Nothing Then
                    End If
                Catch ex As Exception
                    ButtonStateSetter.SetEnabled(DataTables.GetInt(2) <> 0)
                    Return CType(DataTables.GetInt(1), Result)
                End Try

                ' View controls are set from entry 0 before the index and measure corrections
                ' below.
                ViewControls.SetVisible(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(0) <> 0)
                ' And, not AndAlso, so both resolvers always run. Only when index and count both
                ' equal entry 0 are both replaced with -1; a match on just one leaves both
                ' unchanged.
                If IndexResolver.GetIndex(lastModel) = DataTables.GetInt(0) And CountResolver.GetCount(lastModel) = DataTables.GetInt(0) Then
                    ItemWriter.SetIndex(lastModel, -1)
                    SlotFlagWriter.SetCount(lastModel, -1)
                End If

                ' Or evaluates all three readers. If any measure equals table double 13, A is
                ' seeded with table double 28, offered for editing, and copied into B and C.
                ' Example: if only B matches, the old A and C values are discarded and all three
                ' end equal to the edited A.
                If MeasureAReader.GetValue(lastModel) = DataTables.GetDouble(13) Or MeasureBReader.GetValue(lastModel) = DataTables.GetDouble(13) Or MeasureCReader.GetValue(lastModel) = DataTables.GetDouble(13) Then
                    MeasureAWriter.SetValue(lastModel, DataTables.GetDouble(28))
                    ' The number prompt uses label 5131 and a flag derived from entry 0.
                    Dim promptName As String = StringTable.GetString(5131)
                    Dim promptFlag As Integer = DataTables.GetInt(0)
                    Dim editedLast As Last = lastModel
                    Dim editedValue As Double = MeasureAReader.GetValue(editedLast)
                    ' editedLast is the same object as lastModel. editedValue is written back to A
                    ' after the prompt, so whatever EditNumber leaves in the argument becomes the
                    ' new A.
                    SingletonHolder459.EditNumber(promptName, promptFlag <> 0, editedValue)
                    MeasureAWriter.SetValue(editedLast, editedValue)
                    ' B and C read A back from lastModel rather than using editedValue, so they
                    ' match exactly what MeasureAWriter stored.
                    MeasureBWriter.SetValue(lastModel, MeasureAReader.GetValue(lastModel))
                    MeasureCWriter.SetValue(lastModel, MeasureAReader.GetValue(lastModel))
                End If

                ' The settings flag is set only when the insert is active; otherwise it keeps its
                ' previous value. The mode write on the next line happens in both cases.
                If InsertStateCheck.IsActive(insertModel) Then SettingsFlagWriter.SetFlag(settings, DataTables.GetInt(2) <> 0)
                SettingsModeWriter.SetMode(settings, DataTables.GetInt(0) <> 0)
                ' The same Attach, Reset and view-settings sequence opens Establish's main path.
                ' The refresh after it takes entry 0, whereas every refresh after Build takes
                ' entry 2.
                SingletonHolder529.Attach(SingletonHolder455.GetInstance(), doc)
                SingletonHolder530.Reset(SingletonHolder455.GetInstance())
                SingletonHolder533.Apply(SingletonHolder531.GetViews(doc), SingletonHolder532.GetSettings(SingletonHolder455.GetInstance()))
                DisplayRefresher.Refresh(SingletonHolder531.GetViews(doc), DataTables.GetInt(0) <> 0)
                ' Repeats the earlier mode test. On a match, the panel's visibility and state are
                ' set from entry 2, its enabled flag depends on whether lastModel has an object,
                ' the list control gets visibility from entry 0 and state from entry 2, and the
                ' chart is rebound. Otherwise all four settings use entry 0.
                If SingletonHolder574.Compare(SingletonHolder573.GetMode(SingletonHolder455.GetInstance()), StringTable.GetString(5452), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                    SingletonHolder475.SetVisible(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                    ControlStateSetter.SetState(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                    If ObjectTypeChecks.HasObject(lastModel) Then
                        EnabledSetter.SetEnabled(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                    Else
                        EnabledSetter.SetEnabled(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    End If
                    SingletonHolder475.SetVisible(ListControlReader.GetControl(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    ControlStateSetter.SetState(ListControlReader.GetControl(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                    ChartBinder.Bind(ListControlReader.GetControl(SingletonHolder455.GetInstance().m_UserControl), IntFormatter.Format(SettingValueReader.ReadValue(StringTable.GetString(5277))))
                Else
                    SingletonHolder475.SetVisible(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    ControlStateSetter.SetState(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    SingletonHolder475.SetVisible(ListControlReader.GetControl(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                    ControlStateSetter.SetState(ListControlReader.GetControl(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                End If
                ' SetFlag and SessionPreparer run after the UI is arranged and before Build is
                ' called.
                SingletonHolder534.SetFlag(SingletonHolder455.GetInstance(), DataTables.GetInt(2) <> 0)
                SessionPreparer.Prepare(SingletonHolder455.GetInstance())

                ' Build takes the document and ten flags, and its Boolean result, as 1 or 0, is
                ' compared with entry 0. On a match the command shows message 4943 under caption
                ' 4859, rebuilds the models and returns entry 1. Otherwise it reapplies document
                ' settings and returns entry 0.
                If If(CurveBuilder.Build(doc, DataTables.GetInt(0) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(2) <> 0, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0), 1, 0) = DataTables.GetInt(0) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(4943), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(4859))
                    ' Each model follows the same order: create from its source, then place in the
                    ' document, then register with it. The new Last is held only in lastModel,
                    ' while the insert and bottom are assigned to the plugin object first.
                    lastModel = LastCreator.Create(LastSourceReader.GetSource(SingletonHolder455.GetInstance()))
                    LastPlacer.Place(lastModel, doc)
                    LastRegistrar.Register(lastModel, doc)
                    InsertAssigner.Assign(SingletonHolder455.GetInstance(), InsertCreator.Create(InsertSourceReader.GetSource(SingletonHolder455.GetInstance())))
                    InsertPlacer.Place(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()), doc)
                    InsertRegistrar.Register(SingletonHolder457.GetInsert(SingletonHolder455.GetInstance()), doc)
                    BottomAssigner.Assign(SingletonHolder455.GetInstance(), BottomCreator.Create(BottomSourceReader.GetSource(SingletonHolder455.GetInstance())))
                    BottomPlacer.Place(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), doc)
                    BottomRegistrar.Register(SingletonHolder535.GetBottom(SingletonHolder455.GetInstance()), doc)
                    ' The document is finished and refreshed only after all three models are
                    ' registered.
                    DocumentFinalizer.Finish(doc)
                    DisplayRefresher.Refresh(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
                    ButtonStateSetter.SetEnabled(DataTables.GetInt(2) <> 0)
                    Return CType(DataTables.GetInt(1), Result)
                Else
                    ' The views are refreshed and prompt 4825 is shown before the settings pass
                    ' starts.
                    DisplayRefresher.Refresh(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
                    CommandPrompt2.Show(StringTable.GetString(4825), DataTables.GetInt(2) <> 0)
                    ' Each selector is called twice on the settings: once for FlagSetter with
                    ' entry 0, and once for ObjectSetter. The two calls therefore act on whatever
                    ' Select returns on each call.
                    FlagSetter.SetFlag(CurveSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(CurveSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(SurfaceSelector2.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(SurfaceSelector2.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(SolidSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(SolidSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(EntitySelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(EntitySelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(ViewSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(ViewSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(GroupSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(GroupSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(TextSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(TextSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(PointSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(PointSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(HatchSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(HatchSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(TextStyleSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(TextStyleSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(DimensionStyleSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(DimensionStyleSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(LightSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(LightSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(BlockSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(BlockSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(MaterialSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(MaterialSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(LinetypeSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(LinetypeSelector.Select(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ' The four layer-name mappers follow the same flag-then-apply pairing, after
                    ' all the selectors.
                    FlagSetter.SetFlag(LayerNameMapperD.Map(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(LayerNameMapperD.Map(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(LayerNameMapperA.Map(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(LayerNameMapperA.Map(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(LayerNameMapperB.Map(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(LayerNameMapperB.Map(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    FlagSetter.SetFlag(LayerNameMapperC.Map(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), DataTables.GetInt(0) <> 0)
                    ObjectSetter.Apply(LayerNameMapperC.Map(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())))
                    ' Thirteen writers then apply their settings categories with the entry-2 flag,
                    ' each taking the settings object directly.
                    RenderSettingWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    ColorWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    LineWeightWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    LayerWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    GroupWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    TextStyleWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    DimensionWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    HatchWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    ViewWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    BlockWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    LinetypeWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    MaterialWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    TextureWriter.Write(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                    ' The selection is cleared before the grid and axes of the active view are set
                    ' from entry 0.
                    SelectionCleaner.Clear()
                    ' The active view is looked up afresh for the grid call and again for the axes
                    ' call.
                    ViewportGridSetter.SetVisible(ViewHandleResolver.Resolve(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))), DataTables.GetInt(0) <> 0)
                    ViewportAxesSetter.SetVisible(ViewHandleResolver.Resolve(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))), DataTables.GetInt(0) <> 0)
                    DisplayRefresher.Refresh(SingletonHolder531.GetViews(doc), DataTables.GetInt(2) <> 0)
                    ' Redraw runs both before and after prompt 4332, so the prompt appears over an
                    ' up-to-date view and the final state is drawn after it.
                    SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                    CommandPrompt2.Show(StringTable.GetString(4332), DataTables.GetInt(0) <> 0)
                    SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
                    ButtonStateSetter.SetEnabled(DataTables.GetInt(2) <> 0)
                    ' Returns the value cast from entry 0, while the Build-match branch returns
                    ' entry 1.
                    Return CType(DataTables.GetInt(0), Result)
                End If
            End If
        End Function
    End Class

    <System.Runtime.InteropServices.Guid("74516b50-5c59-480a-b25e-c3c726d0c456"), CommandStyle(Style.ScriptRunner)>
    Public Class Establish
        Inherits Command

        Private Shared _instance As Establish

        ''' <summary>
        ''' Same registration pattern as the other two commands.
        ''' </summary>
        Public Sub New()
            _instance = Me
        End Sub

        Public Shared ReadOnly Property Instance() As Establish
            Get
                Return _instance
            End Get
        End Property

        Public Overrides ReadOnly Property EnglishName() As String
            Get
                Return StringTable.GetString(5504)
            End Get
        End Property

        ''' <summary>
        ''' Fills the Last's foot slots from a picked object. After the licence, reset and setup
        ''' steps, a toggle decides the path. One path stores the picked geometry and derives
        ''' BackPoint and FrontPoint from a projected curve. The other converts a picked mesh, SubD
        ''' or Brep to a Brep, adds it to the document with named attributes, and deletes the picked
        ''' original.
        ''' </summary>
        Protected Overrides Function RunCommand(ByVal doc As Rhino.RhinoDoc, ByVal mode As RunMode) As Result
            ' The pick refs stay Nothing unless ObjectPicker fills them, and the two parameters
            ' are filled by the closest-point calls further down.
            Dim pickedFootRef As Rhino.DocObjects.ObjRef = Nothing
            Dim startParameter As Double = 0, endParameter As Double = 0
            Dim pickedMeshRef As Rhino.DocObjects.ObjRef = Nothing
            If If(SingletonHolder471.IsLicensed(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0) Then
                SingletonHolder472.ShowLicenseMessage(SingletonHolder455.GetInstance())
                ' Same licence test as the other commands; on failure it returns the entry-1
                ' result.
                Return CType(DataTables.GetInt(1), Result)
            Else
                ' Unlike RebuildFootwear, the plugin object is reset before the readiness check
                ' runs.
                PlugInReset.Reset(SingletonHolder455.GetInstance())
                If If(PluginCheckAlt.IsReady(SingletonHolder455.GetInstance()), 1, 0) = DataTables.GetInt(0) Then StateApplier.Apply(SingletonHolder455.GetInstance(), doc, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0, DataTables.GetInt(0) <> 0)
                SingletonHolder473.SetBusy(SingletonHolder455.GetInstance(), DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetVisible(SingletonHolder474.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                SingletonHolder473.SetBusy(SingletonHolder455.GetInstance(), DataTables.GetInt(0) <> 0)
                SingletonHolder475.SetVisible(SingletonHolder474.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                ' With empty settings nothing else runs: the command shows message 5435 under
                ' caption 5404 and returns the entry-1 result.
                If SingletonHolder477.IsEmpty(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())) Then
                    SingletonHolder478.ShowMessage(StringTable.GetString(5435), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(5404))
                    Return CType(DataTables.GetInt(1), Result)
                Else
                    ' Matches RebuildFootwear's setup, except that SetFlag takes entry 0 here and
                    ' entry 2 there.
                    SingletonHolder529.Attach(SingletonHolder455.GetInstance(), doc)
                    SingletonHolder530.Reset(SingletonHolder455.GetInstance())
                    SingletonHolder533.Apply(SingletonHolder531.GetViews(doc), SingletonHolder532.GetSettings(SingletonHolder455.GetInstance()))
                    SingletonHolder534.SetFlag(SingletonHolder455.GetInstance(), DataTables.GetInt(0) <> 0)
                    Dim lastModel As Last = SingletonHolder456.GetLast(SingletonHolder455.GetInstance())
                    Dim settings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())
                    ' The Last flag is written before any prompt, so it stays changed even if the
                    ' user later cancels the pick.
                    LastFlagWriter.SetFlag(lastModel, DataTables.GetInt(2) <> 0)
                    Dim promptName As String = StringTable.GetString(5480)
                    Dim promptFlag As Integer = DataTables.GetInt(0)
                    Dim promptOff As String = StringTable.GetString(4694)
                    Dim promptOn As String = StringTable.GetString(4491)
                    Dim promptLast As Last = lastModel
                    ' The current value seeds the toggle prompt, which has labels 4694 and 4491.
                    ' The local is then written through SurfaceFlagWriter before the branch test
                    ' reads IsSurfaceRepresentable.
                    Dim toggleValue As Boolean = IsSurfaceRepresentable.GetValue(promptLast)
                    PromptReader.GetToggle(promptName, promptFlag <> 0, promptOff, promptOn, toggleValue)
                    SurfaceFlagWriter.SetValue(promptLast, toggleValue)
                    ' If the value, as 1 or 0, equals entry 0, the pick-and-measure path runs;
                    ' otherwise the mesh-conversion path runs.
                    If If(IsSurfaceRepresentable.GetValue(lastModel), 1, 0) = DataTables.GetInt(0) Then
                        ' Under mode 4269, a Last without an object stops the command with message
                        ' 4282. Exit Function then returns the Result enum's default value.
                        If SingletonHolder574.Compare(SingletonHolder573.GetMode(SingletonHolder455.GetInstance()), StringTable.GetString(4269), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                            If If(ObjectTypeChecks.HasObject(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                SingletonHolder478.ShowMessage(StringTable.GetString(4282), CType(DataTables.GetInt(0), MsgBoxStyle), StringTable.GetString(5404))
                                Exit Function
                            End If
                        End If
                        ' The attributes are built from the settings and named with string 4329,
                        ' the same name the mesh path uses.
                        Dim footAttributes As Rhino.DocObjects.ObjectAttributes = New ObjectAttributes()
                        footAttributes = CType(AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), ObjectAttributes)
                        AttributeNameSetter.SetName(footAttributes, StringTable.GetString(4329))
                        ' Any object type may be picked. A cancelled pick returns Cancel before
                        ' any foot slot is written.
                        ObjectPicker.Pick(StringTable.GetString(4337), DataTables.GetInt(0) <> 0, ObjectType.AnyObject, pickedFootRef)
                        If pickedFootRef Is Nothing Then Return Result.Cancel
                        ' Slot choice: if the flag test and the alternate test both match entry 0,
                        ' the geometry goes to A; if only the flag test matches, to B; if only the
                        ' alternate test matches, to C; if neither matches, to D. With SubD
                        ' enabled, both the SubD and its Brep conversion are stored, and TryCast
                        ' leaves Nothing when the pick is not a SubD.
                        If SubDEnabledCheck.IsSubD(lastModel) Then
                            If If(FlagSettingsReader.GetFlag(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
                                If If(CurveClassifier.IsAlternate(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                    FootSubDWriterA.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedFootRef), SubD))
                                    FootBrepWriterA.SetValue(lastModel, SubDConverter.ToBrep(FootSubDReaderA.GetValue(lastModel)))
                                Else
                                    FootSubDWriterB.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedFootRef), SubD))
                                    FootBrepWriterB.SetValue(lastModel, SubDConverter.ToBrep(FootSubDReaderB.GetValue(lastModel)))
                                End If
                            Else
                                If If(CurveClassifier.IsAlternate(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                    FootSubDWriterC.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedFootRef), SubD))
                                    FootBrepWriterC.SetValue(lastModel, SubDConverter.ToBrep(FootSubDReaderC.GetValue(lastModel)))
                                Else
                                    FootSubDWriterD.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedFootRef), SubD))
                                    FootBrepWriterD.SetValue(lastModel, SubDConverter.ToBrep(FootSubDReaderD.GetValue(lastModel)))
                                End If
                            End If
                        Else
                            ' Without SubD, only the Brep slot is written, using the same A to D
                            ' choice. A pick that is not a Brep stores Nothing.
                            If If(FlagSettingsReader.GetFlag(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
                                If If(CurveClassifier.IsAlternate(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                    FootBrepWriterA.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedFootRef), Brep))
                                Else
                                    FootBrepWriterB.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedFootRef), Brep))
                                End If
                            Else
                                If If(CurveClassifier.IsAlternate(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                    FootBrepWriterC.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedFootRef), Brep))
                                Else
                                    FootBrepWriterD.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedFootRef), Brep))
                                End If
                            End If
                        End If

                        ' Each curve is found in the document by the id kept on the Last. TryCast
                        ' yields Nothing for a non-curve, and DirectCast to NurbsCurve throws
                        ' InvalidCastException for a curve of another type. These four calls sit
                        ' outside the Try, so such a failure ends the command.
                        CurveWriterA.SetCurve(lastModel, DirectCast(TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CurveIdReaderA.GetId(lastModel))), Curve), NurbsCurve))
                        CurveWriterB.SetCurve(lastModel, DirectCast(TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CurveIdReaderB.GetId(lastModel))), Curve), NurbsCurve))
                        CurveWriterC.SetCurve(lastModel, DirectCast(TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CurveIdReaderC.GetId(lastModel))), Curve), NurbsCurve))
                        ShellHolder008.SetCurve(lastModel, DirectCast(TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), ShellHolder007.GetId(lastModel))), Curve), NurbsCurve))
                        ' Failures while reading E or F are swallowed. If F fails after E
                        ' succeeds, E keeps its new curve and F keeps its previous value.
                        Try
                            CurveWriterE.SetCurve(lastModel, DirectCast(TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CurveIdReaderE.GetId(lastModel))), Curve), NurbsCurve))
                            CurveWriterF.SetCurve(lastModel, DirectCast(TryCast(DimensionCaster.GetGeometry(DimensionFactory2.Find(DocumentAccess2.GetObjects(doc), CurveIdReaderF.GetId(lastModel))), Curve), NurbsCurve))
                        Catch ex As Exception
                        End Try
                        ' The Last's edges are sorted by CurveSorter and the element at index
                        ' entry 0 is taken; its start and end points define the base line.
                        Dim longestEdge As Curve = CurveSorter.SortByLength(EdgeCurveReader.GetEdges(lastModel))(DataTables.GetInt(0))
                        Dim startPoint As Point3d = PointReader.GetStart(longestEdge)
                        Dim endPoint As Point3d = AnchorPointReader.GetEnd(longestEdge)
                        Dim baseLine As Line = New Line(startPoint, endPoint)
                        ' The base line is extruded along (double 13, double 13, double 20) and
                        ' the result is moved by (double 13, double 13, double 65). Both vectors
                        ' share table double 13 in their first two components.
                        Dim cutSurface As Surface = SurfaceExtruder.Extrude(CurveConverter2.ToNurbs(baseLine), New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(20)))
                        SurfaceSetter.Move(cutSurface, New Vector3d(DataTables.GetDouble(13), DataTables.GetDouble(13), DataTables.GetDouble(65)))
                        ' The source curve is projected onto face entry 0 of a Brep made from a
                        ' plane surface spanning double 19 to double 20 in both directions, with
                        ' tolerance double 16. If the projection has no element at index entry 0,
                        ' the indexing throws.
                        Dim projectedCurve As Curve = CurveProjector.Project(CurveSourceFinder.Find(lastModel), BrepFaceReader.GetFace(SurfaceBrepConverter.ToBrep(PlaneSurfaceFactory.Create(New PlaneSurface(CurveOptionFactory.GetPlane(), New Interval(DataTables.GetDouble(19), DataTables.GetDouble(20)), New Interval(DataTables.GetDouble(19), DataTables.GetDouble(20))))), DataTables.GetInt(0)), DataTables.GetDouble(16))(DataTables.GetInt(0))
                        ' The cut point is the intersection at index entry 0 between the projected
                        ' curve and the cut surface, using double 16 for both tolerances.
                        Dim cutPoint As Point3d = IntersectionPointReader.GetPoint(CurveIntersectionAccess.GetItem(CurveSurfaceIntersector.Intersect(projectedCurve, cutSurface, DataTables.GetDouble(16), DataTables.GetDouble(16)), DataTables.GetInt(0)))
                        ' The trim is bounded by the parameters of the projected curve's own start
                        ' and of the cut point, so the trimmed length is the arc length from that
                        ' start to the cut point.
                        CurveParameterFinder.ClosestPoint(projectedCurve, PointReader.GetStart(projectedCurve), startParameter)
                        CurveParameterFinder.ClosestPoint(projectedCurve, cutPoint, endParameter)
                        Dim trimmedCurve As Curve = CurveTrimmer.Trim(projectedCurve, startParameter, endParameter)
                        Dim curveLength As Double = CurveLengthCalculator.GetLength(trimmedCurve)
                        ' The heel distance is curveLength times double 3 divided by double 130.
                        ' The toe distance adds to it the remaining length divided by double 1.
                        ' Example: curveLength 200 and heelLength 40 give toeLength = 40 + 160 /
                        ' double 1. Both distances are measured along projectedCurve from the same
                        ' start the trim used.
                        Dim heelLength As Double = DataTables.GetDouble(3) * curveLength / DataTables.GetDouble(130)
                        Dim heelPoint As Point3d = CurveParameterPoint.PointAtLength(projectedCurve, heelLength)
                        Dim toeLength As Double = (curveLength - heelLength) / DataTables.GetDouble(1) + heelLength
                        Dim toePoint As Point3d = CurveParameterPoint.PointAtLength(projectedCurve, toeLength)
                        ' They are kept as the last's back and front points, which the 3D foot's
                        ' posture step (Foot.Adjust3DFootPosture) reads.
                        lastModel.BackPoint = New Rhino.Geometry.Point(heelPoint)
                        lastModel.FrontPoint = New Rhino.Geometry.Point(toePoint)
                    Else
                        ' Under mode 4269, the user answers message 4306, shown with the entry-2
                        ' style. An answer equal to entry 4 exits. A failed access check on 4124
                        ' disables the panel and exits. On success the command sets the view
                        ' value, enables the panel and rebinds the chart from setting 4124.
                        If SingletonHolder574.Compare(SingletonHolder573.GetMode(SingletonHolder455.GetInstance()), StringTable.GetString(4269), DataTables.GetInt(0) <> 0) = DataTables.GetInt(0) Then
                            Dim answer As MsgBoxResult = SingletonHolder478.ShowMessage(StringTable.GetString(4306), CType(DataTables.GetInt(2), MsgBoxStyle), StringTable.GetString(5404))
                            If CInt(answer) = DataTables.GetInt(4) Then Exit Function
                            If If(AccessVerifier.Verify(StringTable.GetString(4124)), 1, 0) = DataTables.GetInt(0) Then
                                EnabledSetter.SetEnabled(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                                Exit Function
                            End If
                            ViewSetter.SetValue(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                            EnabledSetter.SetEnabled(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(2) <> 0)
                            ChartBinder.Bind(ListControlReader.GetControl(SingletonHolder455.GetInstance().m_UserControl), IntFormatter.Format(SettingValueReader.ReadValue(StringTable.GetString(4124))))
                        End If
                        ' For any mode other than 4200, access 12195 is checked in the same way.
                        ' On success the Last's option is set from entry 2.
                        If SingletonHolder574.Compare(SingletonHolder573.GetMode(SingletonHolder455.GetInstance()), StringTable.GetString(4200), DataTables.GetInt(0) <> 0) <> DataTables.GetInt(0) Then
                            If If(AccessVerifier.Verify(StringTable.GetString(12195)), 1, 0) = DataTables.GetInt(0) Then
                                EnabledSetter.SetEnabled(PanelReader.GetPanel(SingletonHolder455.GetInstance().m_UserControl), DataTables.GetInt(0) <> 0)
                                Exit Function
                            End If
                            LastOptionWriter.SetOption(SingletonHolder456.GetLast(SingletonHolder455.GetInstance()), DataTables.GetInt(2) <> 0)
                        End If
                        ' Both values are reset from entry 0 before the pick, so they stay changed
                        ' even if the pick is cancelled.
                        LastResetter.SetValue(lastModel, DataTables.GetInt(0) <> 0)
                        CurveExtender2.SetValue(lastModel, DataTables.GetInt(0) <> 0)
                        Dim meshAttributes As Rhino.DocObjects.ObjectAttributes = New ObjectAttributes()
                        meshAttributes = CType(AttributeFactory.Create(SingletonHolder476.GetSettings(SingletonHolder455.GetInstance())), ObjectAttributes)
                        AttributeNameSetter.SetName(meshAttributes, StringTable.GetString(4329))
                        ' Same picker and prompt text as the other path; a missing pick returns
                        ' Cancel.
                        ObjectPicker.Pick(StringTable.GetString(4337), DataTables.GetInt(0) <> 0, ObjectType.AnyObject, pickedMeshRef)
                        If pickedMeshRef Is Nothing Then Return Result.Cancel
                        ' The geometry is tried as Mesh, then SubD, then Brep, and the first cast
                        ' that succeeds decides how the Brep is made.
                        Dim pickedMesh As Mesh = TryCast(GeometryExtractor.GetGeometry(pickedMeshRef), Mesh)
                        If pickedMesh IsNot Nothing Then
                            MeshCleaner.Clean(pickedMesh)
                            ' Cleaning runs before the vertex count, so the count is of the
                            ' cleaned mesh. Meshes with more vertices than int entry 76 are
                            ' reduced with that target before conversion.
                            If MeshVertexCountReader.GetCount(MeshVertexCollector.GetVertices(pickedMesh)) > DataTables.GetInt(76) Then MeshReducer.Reduce(pickedMesh, DataTables.GetInt(76), DataTables.GetInt(2) <> 0, DataTables.GetInt(6), DataTables.GetInt(0) <> 0, DataTables.GetInt(2) <> 0)
                            Dim convertedBrep As Brep = MeshToBrepConverter.Convert(pickedMesh, DataTables.GetInt(2) <> 0)
                            ' Same four-slot choice as the pick-and-measure path. Each slot is
                            ' written first and then read back by FootGeometryReader to add to the
                            ' document with meshAttributes. The new object's id goes into the
                            ' matching id slot.
                            If If(FlagSettingsReader.GetFlag(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
                                If If(CurveClassifier.IsAlternate(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                    FootBrepWriterA.SetValue(lastModel, convertedBrep)
                                    FootObjectIdWriterA.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderA.GetValue(lastModel), meshAttributes))
                                Else
                                    FootBrepWriterB.SetValue(lastModel, convertedBrep)
                                    FootObjectIdWriterB.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderB.GetValue(lastModel), meshAttributes))
                                End If
                            Else
                                If If(CurveClassifier.IsAlternate(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                    FootBrepWriterC.SetValue(lastModel, convertedBrep)
                                    FootObjectIdWriterC.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderC.GetValue(lastModel), meshAttributes))
                                Else
                                    FootBrepWriterD.SetValue(lastModel, convertedBrep)
                                    FootObjectIdWriterD.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderD.GetValue(lastModel), meshAttributes))
                                End If
                            End If
                        Else
                            Dim pickedSubD As SubD = TryCast(GeometryExtractor.GetGeometry(pickedMeshRef), SubD)
                            If pickedSubD IsNot Nothing Then
                                If If(FlagSettingsReader.GetFlag(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
                                    If If(CurveClassifier.IsAlternate(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                        ' GeometryExtractor is called again for the conversion
                                        ' rather than reusing pickedSubD; both calls read the same
                                        ' ref.
                                        FootBrepWriterA.SetValue(lastModel, SubDConverter.ToBrep(TryCast(GeometryExtractor.GetGeometry(pickedMeshRef), SubD)))
                                        FootObjectIdWriterA.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderA.GetValue(lastModel), meshAttributes))
                                    Else
                                        FootBrepWriterB.SetValue(lastModel, SubDConverter.ToBrep(TryCast(GeometryExtractor.GetGeometry(pickedMeshRef), SubD)))
                                        FootObjectIdWriterB.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderB.GetValue(lastModel), meshAttributes))
                                    End If
                                Else
                                    If If(CurveClassifier.IsAlternate(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                        FootBrepWriterC.SetValue(lastModel, SubDConverter.ToBrep(TryCast(GeometryExtractor.GetGeometry(pickedMeshRef), SubD)))
                                        FootObjectIdWriterC.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderC.GetValue(lastModel), meshAttributes))
                                    Else
                                        FootBrepWriterD.SetValue(lastModel, SubDConverter.ToBrep(TryCast(GeometryExtractor.GetGeometry(pickedMeshRef), SubD)))
                                        FootObjectIdWriterD.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderD.GetValue(lastModel), meshAttributes))
                                    End If
                                End If
                            Else
                                If If(FlagSettingsReader.GetFlag(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
                                    If If(CurveClassifier.IsAlternate(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                        ' A pick that is none of Mesh, SubD or Brep stores Nothing
                                        ' in the slot, and the add call then receives that
                                        ' Nothing.
                                        FootBrepWriterA.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedMeshRef), Brep))
                                        FootObjectIdWriterA.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderA.GetValue(lastModel), meshAttributes))
                                    Else
                                        FootBrepWriterB.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedMeshRef), Brep))
                                        FootObjectIdWriterB.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderB.GetValue(lastModel), meshAttributes))
                                    End If
                                Else
                                    If If(CurveClassifier.IsAlternate(lastModel), 1, 0) = DataTables.GetInt(0) Then
                                        FootBrepWriterC.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedMeshRef), Brep))
                                        FootObjectIdWriterC.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderC.GetValue(lastModel), meshAttributes))
                                    Else
                                        FootBrepWriterD.SetValue(lastModel, TryCast(GeometryExtractor.GetGeometry(pickedMeshRef), Brep))
                                        FootObjectIdWriterD.SetId(lastModel, MeshBuilder.AddObject(DocumentAccess2.GetObjects(doc), FootGeometryReaderD.GetValue(lastModel), meshAttributes))
                                    End If
                                End If
                            End If
                        End If
                        ' The picked original is deleted with the entry-2 flag after its
                        ' replacement has been added, whichever of the three types it was.
                        ObjectDeleter.Delete(DocumentAccess2.GetObjects(doc), pickedMeshRef, DataTables.GetInt(2) <> 0)
                    End If
                    If If(FlagSettingsReader.GetFlag(SingletonHolder456.GetLast(SingletonHolder455.GetInstance())), 1, 0) = DataTables.GetInt(0) Then
                    Else
                    End If
                    ' The main path returns the value cast from entry 0, the same value
                    ' RebuildFootwear returns at its settings ending.
                    Return CType(DataTables.GetInt(0), Result)
                End If
            End If
        End Function
    End Class
End Namespace
