' Brings a Rhino document and the plug-in's panel into a working state. It sets the panel's
' visibility and busy state, passes the last, insert and bottom surfaces through SubDConverter,
' prompts for any level gap still at its unset value, binds the document, settings and display
' conduit, writes many view and document flags, and can add objects or delete and re-add them. All
' state is reached through the one instance from SingletonHolder455.GetPlugIn(), its m_UserControl
' panel and its DocumentSettings. Redraw on the document's views is switched off before the model
' work and restored just before the final redraw and the loaded flag.
Option Explicit On
Option Strict Off

Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.PlugIns
Imports Rhino.UI
Imports System.Windows.Forms
Imports Newtonsoft.Json
Imports Microsoft.VisualBasic
Imports System
Imports Rhino.DocObjects

Namespace BrariRex
Partial Public Class BrariRexPlugIn
    Inherits PlugIn

    ''' <summary>
    ''' Sets up the panel, model surfaces, gaps and document settings for doc. DeleteObjects
    ''' gates the cleaner call near the end and the second add block. AddObjects gates both add blocks. Scriptable
    ''' feeds one identical comparison that gates the main-tab change, the scripting-state writes
    ''' and the filling of the measurement fields.
    ''' </summary>
    Public Sub Initialize(ByVal doc As Rhino.RhinoDoc, ByVal DeleteObjects as Boolean, ByVal AddObjects as Boolean, ByVal Scriptable As Boolean)

        ' Each Boolean is turned into 1 or 0 and compared with IntTable entry 0, and ShowPanel
        ' runs only on a match. The same If(...,1,0) = IntTable.GetInt(0) pattern is used below
        ' for Scriptable, IsLastValid, IsStandard and IsMirrored, so all of those branches depend
        ' on that one table entry.
        If If(SingletonHolder471.IsPanelVisible(SingletonHolder455.GetPlugIn()), 1, 0) = IntTable.GetInt(0) Then
            SingletonHolder472.ShowPanel(SingletonHolder455.GetPlugIn())
        End If

        ' Entry 0 tested against zero gives the busy state. The same conversion of entry 0
        ' supplies most Boolean arguments later in the method, and entry 2 supplies the rest.
        SingletonHolder473.SetBusy(SingletonHolder455.GetPlugIn(), IntTable.GetInt(0) <> 0)

        ' When Scriptable maps to entry 0, the main tab takes entry 2's flag and the scripting
        ' state takes entry 0's. The same test guards the catch after ToBreps, the later scripting
        ' write and the measurement-field block.
        If If(Scriptable, 1, 0) = IntTable.GetInt(0) Then
            SingletonHolder475.SetVisible(SingletonHolder474.GetMainTab(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
            ScriptingState.SetEnabled(IntTable.GetInt(0) <> 0)
        End If

        ' CompareText gets the status text, a stored string and entry 0's flag, and its integer
        ' result is checked against entry 0. On a match, panel visibility, panel enablement and
        ' label enablement take entry 2's flag, and the label text is a stored string run through
        ' IntParser and then IntFormatter.
        If SingletonHolder574.CompareText(SingletonHolder573.GetStatusText(SingletonHolder455.GetPlugIn()), StringTable.GetString(89980), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then

            SingletonHolder475.SetVisible(PanelReader.GetControlPanel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
            ControlEnabler.SetEnabled(PanelReader.GetControlPanel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
            ControlEnabler.SetEnabled(PanelLabelReader.GetLabel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
            ChartBinder.SetText(PanelLabelReader.GetLabel(SingletonHolder455.GetPlugIn().m_UserControl), IntFormatter.Format(IntParser.Parse(StringTable.GetString(89761))))

            ' The box is ticked when the last's morph credit has been used.
            If If(ObjectTypeChecks.IsLastValid(SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())), 1, 0) = IntTable.GetInt(0) Then
                ' The panel's enabled state follows the last's validity as it stands now. The
                ' catch around the SubD conversion can change that validity later, but the panel
                ' is not updated again in this call.
                EnabledSetter.SetEnabled(PanelReader.GetControlPanel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(0) <> 0)
            Else
                EnabledSetter.SetEnabled(PanelReader.GetControlPanel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(2) <> 0)
            End If

        Else
            ' When the status text does not match, the panel and label take entry 0's flag and the
            ' label text is left as it was.
            SingletonHolder475.SetVisible(PanelReader.GetControlPanel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(0) <> 0)
            ControlEnabler.SetEnabled(PanelReader.GetControlPanel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(0) <> 0)
            ControlEnabler.SetEnabled(PanelLabelReader.GetLabel(SingletonHolder455.GetPlugIn().m_UserControl), IntTable.GetInt(0) <> 0)
        End If

        ' Redraw is set from entry 0 here and from entry 2 near the end. Every conversion,
        ' settings write and object add or delete falls between the two.
        DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(0) <> 0)

        ' The model pieces are read once into locals, and these locals are used for conversion,
        ' gap edits, adding to the document and the measurements. DocumentSettings is fetched
        ' again from the plug-in at several later steps, and the final block of writes uses this
        ' local.
        Dim InsertionTile As Last = SingletonHolder456.GetLast(SingletonHolder455.GetPlugIn())
        Dim InsertionGrip As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())
        Dim BottomTile As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetPlugIn())
        Dim FootTie As Foot = SingletonHolder479.GetFoot(SingletonHolder455.GetPlugIn())
        Dim DocumentSettings As DocumentSettings = SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())

        Try
            ' The last's conversion uses one of four getter and setter pairs. If IsStandard maps
            ' to entry 0, A or B is used; otherwise C or D. Within each pair, IsMirrored mapping
            ' to entry 0 picks the first. Each pair reads a surface, converts it and writes the
            ' result back to the last.
            If SubDEnabledCheck.IsSubDEnabled(InsertionTile) Then
                If If(CurveClassifier.IsStandard(InsertionTile), 1, 0) = IntTable.GetInt(0) Then
                    If If(FlagSettingsReader.IsMirrored(InsertionTile), 1, 0) = IntTable.GetInt(0) Then
                        SubDSetterA.Apply(InsertionTile, SubDConverter.Convert(SurfaceGetterA.GetSurface(InsertionTile)))
                    Else
                        SubDSetterB.Apply(InsertionTile, SubDConverter.Convert(SurfaceGetterB.GetSurface(InsertionTile)))
                    End If
                Else
                    If If(FlagSettingsReader.IsMirrored(InsertionTile), 1, 0) = IntTable.GetInt(0) Then
                        SubDSetterC.Apply(InsertionTile, SubDConverter.Convert(SurfaceGetterC.GetSurface(InsertionTile)))
                    Else
                        SubDSetterD.Apply(InsertionTile, SubDConverter.Convert(SurfaceGetterD.GetSurface(InsertionTile)))
                    End If
                End If
            End If
        Catch ex As System.Exception
            ' An exception from the check, a getter, the converter or a setter ends up here and
            ' sets the last's validity from entry 0. Unlike the insert and bottom conversions, no
            ' message is written.
            LastFlagSetter.SetValid(InsertionTile, IntTable.GetInt(0) <> 0)
        End Try

        ' Insert and bottom each have their own Try. A failed conversion is written to the
        ' command line and the other conversion still runs.
        Try
            ' The insert is converted only when InsertExistenceCheck passes, and the bottom only
            ' when BrepExistenceCheck passes.
            If InsertExistenceCheck.Exists(InsertionGrip) Then
                InsertSubDSetter.Apply(InsertionGrip, SubDConverter.Convert(InsertSurfaceGetter.GetSurface(InsertionGrip)))
            End If
        Catch ex As System.Exception
            RhinoApp.WriteLine(ex.Message)
        End Try
        Try
            If BrepExistenceCheck.Exists(BottomTile) Then
                BottomSubDSetter.Apply(BottomTile, SubDConverter.Convert(BottomSurfaceGetter.GetSurface(BottomTile)))
            End If
        Catch ex As System.Exception
            RhinoApp.WriteLine(ex.Message)
        End Try

        Try
            ' Only the exception path changes any state. If converting the last to Breps throws
            ' and Scriptable maps to entry 0, the scripting state is set from entry 2.
            If BrepArrayConverter.ToBreps(InsertionTile) Is Nothing Then
            End If
        Catch ex As System.Exception
            If If(Scriptable, 1, 0) = IntTable.GetInt(0) Then
                ScriptingState.SetEnabled(IntTable.GetInt(2) <> 0)
            End If
        End Try

        ' The view controls on the document settings take entry 0's flag.
        ViewControls.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(0) <> 0)

        ' Both side indexes are set to -1 only when both equal entry 0. VB's And does not
        ' short-circuit, so GetRightIndex runs even when the left test fails.
        If IndexResolver.GetLeftIndex(InsertionTile) = IntTable.GetInt(0) And CountResolver.GetRightIndex(InsertionTile) = IntTable.GetInt(0) Then
            ItemWriter.SetLeftIndex(InsertionTile, -1)
            SlotFlagWriter.SetRightIndex(InsertionTile, -1)
        End If

        ' One variable serves all three gap prompts. Each block reloads it from its own reader
        ' before prompting, so no value carries over from one level to the next.
        Dim gap As Double

        ' A gap exactly equal to double entry 13 counts as unset. It is replaced with entry 28,
        ' that value goes to PromptNumber as gap, and whatever gap holds afterwards is written
        ' back. The stored value therefore stays entry 28 unless the prompt changes gap. The test
        ' is an exact Double comparison.
        If LevelGapReaderA.GetValue(InsertionTile) = IntTable.GetDouble(13) Then
            LevelGapWriterA.SetValue(InsertionTile, IntTable.GetDouble(28))
            gap = LevelGapReaderA.GetValue(InsertionTile)
            SingletonHolder459.PromptNumber(StringTable.GetString(89789), IntTable.GetInt(0) <> 0, gap)
            LevelGapWriterA.SetValue(InsertionTile, gap)
        End If

        ' Level B follows the same steps as level A, with its own prompt string.
        If LevelGapReaderB.GetValue(InsertionTile) = IntTable.GetDouble(13) Then
            LevelGapWriterB.SetValue(InsertionTile, IntTable.GetDouble(28))
            gap = LevelGapReaderB.GetValue(InsertionTile)
            SingletonHolder459.PromptNumber(StringTable.GetString(89612), IntTable.GetInt(0) <> 0, gap)
            LevelGapWriterB.SetValue(InsertionTile, gap)
        End If

        ' Level C follows the same steps again, so at most three prompts appear, one for each gap
        ' that was unset.
        If LevelGapReaderC.GetValue(InsertionTile) = IntTable.GetDouble(13) Then
            LevelGapWriterC.SetValue(InsertionTile, IntTable.GetDouble(28))
            gap = LevelGapReaderC.GetValue(InsertionTile)
            SingletonHolder459.PromptNumber(StringTable.GetString(89474), IntTable.GetInt(0) <> 0, gap)
            LevelGapWriterC.SetValue(InsertionTile, gap)
        End If

        ' The plug-in is given doc only after the conversions and gap prompts. This happens before
        ' settings load, before the conduit attaches to doc's views and before the initialized
        ' flag is set.
        SingletonHolder529.SetDocument(SingletonHolder455.GetPlugIn(), doc)
        SingletonHolder530.LoadSettings(SingletonHolder455.GetPlugIn())
        SingletonHolder533.AttachConduit(SingletonHolder531.GetViews(doc), SingletonHolder532.GetConduit(SingletonHolder455.GetPlugIn()))

        Try
            ' A settings value is read from the plug-in's resources under a stored key. Any
            ' exception is caught and discarded, so that setting keeps its previous value and
            ' setup goes on.
            SettingsValueWriter.SetValue(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), ResourceReader.Read(ByteSource.GetResources(SingletonHolder455.GetPlugIn()), StringTable.GetString(89346)))
        Catch ex As System.Exception
        End Try

        ' The initialized flag is set before the first add pass, the stored scripts and the
        ' settings writes, so every one of those steps runs with the flag already set.
        SingletonHolder534.SetInitialized(SingletonHolder455.GetPlugIn(), IntTable.GetInt(2) <> 0)

        ' In the first add pass the last is added whenever AddObjects is set, and the insert and
        ' bottom only when their existence checks pass. Every call passes entry 0's flag as its
        ' third argument.
        If AddObjects Then
            LastObjectWriter.AddToDocument(InsertionTile, doc, IntTable.GetInt(0) <> 0)
            If InsertExistenceCheck.Exists(InsertionGrip) Then
                InsertObjectWriter.AddToDocument(InsertionGrip, doc, IntTable.GetInt(0) <> 0)
            End If
            If BrepExistenceCheck.Exists(BottomTile) Then
                BottomObjectWriter.AddToDocument(BottomTile, doc, IntTable.GetInt(0) <> 0)
            End If
        End If

        ' The panel is refreshed after the first add pass. The first stored script then runs with
        ' entry 2's flag.
        PanelRefresher.Refresh(SingletonHolder455.GetPlugIn())
        CommandPrompt2.RunScript(StringTable.GetString(89449), IntTable.GetInt(2) <> 0)

        ' Each item has its lock flag written before Apply, so the flag is in place when the
        ' item is applied. Keep each pair in this order.
        FlagSetter.SetVisible(CurveSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(CurveSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(SurfaceSelector2.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(SurfaceSelector2.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(SolidSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(SolidSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(EntitySelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(EntitySelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(ViewSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(ViewSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(GroupSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(GroupSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(TextSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(TextSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(PointSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(PointSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(HatchSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(HatchSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(TextStyleSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(TextStyleSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(MeshSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(MeshSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(DimensionSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(DimensionSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(LightSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(LightSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(BlockSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(BlockSelector.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        ' The four layer-name mappers run in B, D, A, C order, with the same visibility-then-Apply
        ' pairing as the selectors above.
        FlagSetter.SetVisible(LayerNameMapperB.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(LayerNameMapperB.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(LayerNameMapperD.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(LayerNameMapperD.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(LayerNameMapperA.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(LayerNameMapperA.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))
        FlagSetter.SetVisible(LayerNameMapperC.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())), IntTable.GetInt(0) <> 0)
        ObjectSetter.Apply(LayerNameMapperC.GetItem(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn())))

        ' Thirteen of these fourteen writers take entry 2's flag, and LightWriter alone takes
        ' entry 0's.
        RenderSettingWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        ColorWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        LineWeightWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        LayerWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        GroupWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        TextStyleWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        DimensionWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        HatchWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        ViewWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        BlockWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        LinetypeWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        MaterialWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)
        LightWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(0) <> 0)
        TextureWriter.SetEnabled(SingletonHolder476.GetDocumentSettings(SingletonHolder455.GetPlugIn()), IntTable.GetInt(2) <> 0)

        ' The grid and axes of the active viewport both take entry 0's flag. The active view is
        ' looked up again for each call.
        ViewportGridSetter.SetEnabled(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))), IntTable.GetInt(0) <> 0)
        ViewportAxesSetter.SetEnabled(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViews(doc))), IntTable.GetInt(0) <> 0)
        ' The views are redrawn on both sides of the second stored script, which runs with entry
        ' 0's flag, unlike the first.
        SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
        CommandPrompt2.RunScript(StringTable.GetString(89274), IntTable.GetInt(0) <> 0)
        SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))

        ' This line and the catch after ToBreps both set the scripting state from entry 2 under
        ' the same Scriptable test. Once this line runs, a ToBreps failure leaves no different
        ' result.
        If If(Scriptable, 1, 0) = IntTable.GetInt(0) Then
            ScriptingState.SetEnabled(IntTable.GetInt(2) <> 0)
        End If

        ' Each measurement of the last is passed to SingletonHolder464.Round with entry 2 as its
        ' second argument, then to NumberFormatter, before its text goes to the matching panel
        ' control.
        If If(Scriptable, 1, 0) = IntTable.GetInt(0) Then

            Dim panel As BrariRexPanel = SingletonHolder455.GetPlugIn().m_UserControl

            ChartBinder.SetText(PanelFieldA.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(MeasureA.GetValue(InsertionTile), IntTable.GetInt(2))))
            ChartBinder.SetText(PanelFieldB.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder486.GetValue(InsertionTile), IntTable.GetInt(2))))
            ChartBinder.SetText(PanelFieldC.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder518.GetValue(InsertionTile), IntTable.GetInt(2))))
            ChartBinder.SetText(PanelFieldD.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(AngleCalculator.GetAngle(InsertionTile), IntTable.GetInt(2))))
            ChartBinder.SetText(PanelFieldE.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(MeasureB.GetValue(InsertionTile), IntTable.GetInt(2))))
            ChartBinder.SetText(PanelFieldF.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(MeasureC.GetValue(InsertionTile), IntTable.GetInt(2))))
            ChartBinder.SetText(PanelFieldG.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder502.GetValue(InsertionTile), IntTable.GetInt(2))))
            ChartBinder.SetText(PanelFieldH.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(RatioCalculator.GetRatio(InsertionTile), IntTable.GetInt(2))))
            ChartBinder.SetText(PanelFieldI.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(MeasureD.GetValue(InsertionTile), IntTable.GetInt(2))))
            ChartBinder.SetText(PanelFieldJ.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(SingletonHolder500.GetValue(InsertionTile), IntTable.GetInt(2))))

            ' Field K is set only when the last has an outline curve; otherwise it keeps its
            ' earlier text. GetCurve is called once for the test and once for the length.
            If OutlineCurveGetter.GetCurve(InsertionTile) IsNot Nothing Then
                ChartBinder.SetText(PanelFieldK.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(CurveLengthCalculator.GetLength(OutlineCurveGetter.GetCurve(InsertionTile)), IntTable.GetInt(2))))
            End If

            ChartBinder.SetText(PanelFieldL.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(MeasureE.GetValue(InsertionTile), IntTable.GetInt(2))))
            ChartBinder.SetText(PanelFieldM.GetControl(panel), NumberFormatter.Format(SingletonHolder464.Round(MeasureF.GetValue(InsertionTile), IntTable.GetInt(2))))

            ' Fields N and O are set to an empty string only when the last is not mirrored. When
            ' it is mirrored, both are left untouched.
            If FlagSettingsReader.IsMirrored(InsertionTile) Then
            Else
                ChartBinder.SetText(PanelFieldN.GetControl(panel), "")
                ChartBinder.SetText(PanelFieldO.GetControl(panel), "")
            End If

        End If

        ' The final block of writes goes through the local DocumentSettings. The doubles come from
        ' GetDouble entries 1, 23, 38, 64 and 13. Entry 13, the same value the gap checks treat as
        ' unset, goes to writers N through Q.
        SettingWriterA.SetValue(DocumentSettings, IntTable.GetInt(0) <> 0)
        SettingWriterG.SetValue(DocumentSettings, IntTable.GetDouble(1))
        SettingWriterE.SetValue(DocumentSettings, IntTable.GetDouble(23))
        SettingWriterF.SetValue(DocumentSettings, IntTable.GetDouble(38))
        SettingWriterB.SetValue(DocumentSettings, IntTable.GetInt(0) <> 0)
        SettingWriterC.SetValue(DocumentSettings, IntTable.GetInt(2) <> 0)
        SettingWriterD.SetValue(DocumentSettings, IntTable.GetInt(0) <> 0)
        SettingWriterH.SetValue(DocumentSettings, IntTable.GetInt(0) <> 0)
        SettingWriterI.SetValue(DocumentSettings, IntTable.GetDouble(64))
        SettingWriterJ.SetValue(DocumentSettings, IntTable.GetDouble(1))
        SettingWriterK.SetValue(DocumentSettings, IntTable.GetInt(2) <> 0)
        SettingWriterL.SetValue(DocumentSettings, IntTable.GetInt(2) <> 0)
        SettingWriterM.SetValue(DocumentSettings, IntTable.GetInt(2) <> 0)
        SettingWriterN.SetValue(DocumentSettings, IntTable.GetDouble(13))
        SettingWriterO.SetValue(DocumentSettings, IntTable.GetDouble(13))
        SettingWriterP.SetValue(DocumentSettings, IntTable.GetDouble(13))
        SettingWriterQ.SetValue(DocumentSettings, IntTable.GetDouble(13))
        ' The message goes to the command line through the document settings, between the flags
        ' and numbers around it.
        ErrorReporter.SetMessage(DocumentSettings, StringTable.GetString(89238))
        ' Writers R through Y continue the flag writes, and only S and Y take entry 0's flag.
        SettingWriterR.SetValue(DocumentSettings, IntTable.GetInt(2) <> 0)
        SettingWriterS.SetValue(DocumentSettings, IntTable.GetInt(0) <> 0)
        SettingWriterT.SetValue(DocumentSettings, IntTable.GetInt(2) <> 0)
        SettingWriterU.SetValue(DocumentSettings, IntTable.GetInt(2) <> 0)
        SettingWriterV.SetValue(DocumentSettings, IntTable.GetInt(2) <> 0)
        SettingWriterW.SetValue(DocumentSettings, IntTable.GetInt(2) <> 0)
        SettingWriterX.SetValue(DocumentSettings, IntTable.GetInt(2) <> 0)
        SettingWriterY.SetValue(DocumentSettings, IntTable.GetInt(0) <> 0)

        ' Deletion comes after the first add block and before the second. Whatever it removes, the
        ' model objects are added again below when AddObjects and DeleteObjects are both set.
        If DeleteObjects Then
            DocumentCleaner.DeleteObjects(doc)
        End If

        ' The second add pass repeats the first call for call. With both flags set, the model
        ' objects are added once before the delete and once after it.
        If AddObjects AndAlso DeleteObjects Then
            LastObjectWriter.AddToDocument(InsertionTile, doc, IntTable.GetInt(0) <> 0)
            If InsertExistenceCheck.Exists(InsertionGrip) Then
                InsertObjectWriter.AddToDocument(InsertionGrip, doc, IntTable.GetInt(0) <> 0)
            End If
            If BrepExistenceCheck.Exists(BottomTile) Then
                BottomObjectWriter.AddToDocument(BottomTile, doc, IntTable.GetInt(0) <> 0)
            End If
        End If

        ' PanelSync.Update takes no arguments. It runs after every write and object change and
        ' before redraw is switched back on.
        PanelSync.Update()
        DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
        SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))
        ' The loaded flag is written on Me, not on the instance returned by SingletonHolder455,
        ' and it is the last step of setup.
        PlugInStateWriter.SetLoaded(Me, IntTable.GetInt(2) <> 0)

    End Sub

End Class
End Namespace
