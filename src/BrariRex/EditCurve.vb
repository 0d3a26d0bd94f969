' Implements a Rhino command that has the user pick objects, adds the picked objects' names to a
' list kept in the plugin's document settings, and then does one of three things: opens a cluster
' dialog, shows a measurement form, or turns the plugin's main view toward the picked curve and
' redraws the Last, Insert and Bottom models. RunCommand first passes readiness, license and unit
' checks. It then stores backups of the three models and branches on which fixed reference strings
' the name list contains. State is shared through the main control returned by SingletonHolder455
' and the settings object reached from it, so order matters: names are appended before they are
' matched, and names are rewritten for the camera direction before the named-view lookups read
' them. CommandState.SetReady is switched off around the interactive part and switched back on
' before the method returns on the paths that follow the unit check.
Imports System.Runtime.InteropServices
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Display
Imports Rhino.DocObjects
Imports Rhino.Geometry

Namespace BrariRex
  ''' <summary>
  ''' ScriptRunner style lets this command run other command scripts while it is executing. The Guid
  ''' attribute is the command's identity in Rhino, so changing it makes Rhino treat the command as
  ''' a different one.
  ''' </summary>
  <CommandStyle(Rhino.Commands.Style.ScriptRunner)>
  <Guid("d4c1f265-cfe2-4790-833a-86428c6a80ef")>
  Public Class EditCurve
    Inherits Command
    ''' <summary>
    ''' Rhino constructs the command object when the plugin loads. The constructor stores itself in
    ''' the shared field so other code can reach the live command through Instance without a lookup.
    ''' </summary>
    Public Sub New()
      _instance = Me
    End Sub

    ''' <summary>
    ''' Returns the most recently constructed EditCurve. It is Nothing until the constructor has run
    ''' once.
    ''' </summary>
    Public Shared ReadOnly Property Instance() As EditCurve
      Get
        Return _instance
      End Get
    End Property

    ''' <summary>
    ''' Shared backing field for Instance. A second construction replaces the first reference rather
    ''' than adding to it.
    ''' </summary>
    Private Shared _instance As EditCurve
    ''' <summary>
    ''' The name users type to start the command comes from the string table, so editing that table
    ''' entry renames the command everywhere it is invoked.
    ''' </summary>
    Public Overrides ReadOnly Property EnglishName() As String
      Get
        Return StringTable.GetString(29633)
      End Get
    End Property

    ''' <summary>
    ''' Runs the whole edit in one pass. It performs gate checks, prepares the UI, backs up the
    ''' models, runs the pick, and then branches on the picked names into one of three outcomes.
    ''' Most calls go back through SingletonHolder455.GetMainControl() and
    ''' SingletonHolder476.GetSettings(...) rather than through cached locals. As a result, each
    ''' step sees whatever an earlier step wrote to that shared state.
    ''' </summary>
    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result
      ' Several paths leave this variable unassigned: the license failure, the empty pick and the
      ' cluster-dialog path. On those paths it keeps the default value of the Result enum.
      Dim commandResult As Result
      ' Stays Nothing unless the multi-object pick assigns it. The later Is Nothing test treats
      ' that case as a cancelled pick.
      Dim footHalluxMeshClusterCurves As ObjRef() = Nothing

      ' First gate. The readiness Boolean is turned into 1 or 0 and compared with table entry 0.
      ' On a match, a splash is shown on the main control and the method ends with the Result cast
      ' from table entry 1, without touching the ready state or the models.
      If If(SingletonHolder471.IsReady(SingletonHolder455.GetMainControl()), 1, 0) = IntTable.GetInt(0) Then
        SingletonHolder472.ShowSplash(SingletonHolder455.GetMainControl())
        commandResult = CType(IntTable.GetInt(1), Result)
      Else
        ' License gate. On a match, only a message box is shown and no result is assigned, so
        ' nothing after this point runs and the method returns the default Result.
        If If(PluginCheckAlt.HasLicense(SingletonHolder455.GetMainControl()), 1, 0) = IntTable.GetInt(0) Then
          SingletonHolder478.ShowMessage(StringTable.GetString(29522), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(29386))
        Else
          ' Expiry check. Unlike the gates above, this comparison only shows a message and then
          ' falls through, so the command still runs afterward.
          If SingletonHolder574.CompareText(SingletonHolder573.GetExpiry(SingletonHolder455.GetMainControl()), StringTable.GetString(29382), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(29193), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(29386))
          End If

          ' Marks the main control busy and changes the user control's enabled state before any
          ' model is read. The cluster-dialog path repeats this same pair of calls.
          SingletonHolder473.SetBusy(SingletonHolder455.GetMainControl(), IntTable.GetInt(0) <> 0)
          SingletonHolder475.SetEnabled(SingletonHolder474.ToControl(SingletonHolder455.GetMainControl().m_UserControl), IntTable.GetInt(2) <> 0)

          ' These locals are read before AttachDocument and LoadSavedData run further down. Later
          ' steps re-read the models through the same getters, so the locals and the re-read
          ' values can differ if loading replaces the objects.
          Dim cvLast As Last = SingletonHolder456.GetLast(SingletonHolder455.GetMainControl())
          Dim cvInsert As Insert = SingletonHolder457.GetInsert(SingletonHolder455.GetMainControl())
          Dim cvBottom As Bottom = SingletonHolder535.GetBottom(SingletonHolder455.GetMainControl())
          Dim cvFoot As Foot = SingletonHolder479.GetFoot(SingletonHolder455.GetMainControl())
          Dim cvDocumentSettings As DocumentSettings = SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())

          ' The three document checks run against doc before the ready state is changed. Their
          ' results are kept in locals.
          Dim prevInPerspMode As Boolean = DocumentCheck.Check(doc)
          Dim prevInTwoDMode As Boolean = DocumentTolerancesChecker.Check(doc)
          Dim prevInLayOutMode As Boolean = DocumentValidator.Validate(doc)

          ' Ready state is set with the table-0 flag before the unit check. Every later exit below
          ' restores it with the table-2 flag.
          CommandState.SetReady(IntTable.GetInt(0) <> 0)

          ' When the settings report a unit error, the user sees a message, the ready state is
          ' restored, and the method returns the same table-1 Result as the splash path.
          If SingletonHolder477.HasUnitError(cvDocumentSettings) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(29308), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(29386))
            CommandState.SetReady(IntTable.GetInt(2) <> 0)
            commandResult = CType(IntTable.GetInt(1), Result)
          Else
            ' The document is attached to the main control before saved data is loaded. After
            ' that, doc's view table is asked to make the plugin's own view active.
            SingletonHolder529.AttachDocument(SingletonHolder455.GetMainControl(), doc)
            SingletonHolder530.LoadSavedData(SingletonHolder455.GetMainControl())
            SingletonHolder533.SetActiveView(SingletonHolder531.GetViewTable(doc), SingletonHolder532.GetView(SingletonHolder455.GetMainControl()))
            SingletonHolder534.SetSuspended(SingletonHolder455.GetMainControl(), IntTable.GetInt(0) <> 0)
            ' After suspension is set and caches are cleared, the selector toggles below start
            ' from a fresh state.
            CacheClearer.Clear()

            ' The first three selector controls (SurfaceSelector2, TextSelector, CurveSelector)
            ' get the table-2 flag, and the two layer-name mappers get the table-0 flag. Each
            ' toggle is followed by Refresh so the control redraws. The empty-pick and no-match
            ' paths later set the first three back with the table-0 flag.
            FlagSetter.SetEnabled(SurfaceSelector2.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
            ObjectSetter.Refresh(SurfaceSelector2.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
            FlagSetter.SetEnabled(TextSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
            ObjectSetter.Refresh(TextSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
            FlagSetter.SetEnabled(CurveSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
            ObjectSetter.Refresh(CurveSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
            FlagSetter.SetEnabled(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
            ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
            FlagSetter.SetEnabled(LayerNameMapperB.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
            ObjectSetter.Refresh(LayerNameMapperB.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))

            ' Backups of Last, Insert and Bottom are created from the current models and stored on
            ' the main control. This happens before the pick, so they capture the state before
            ' this command changes anything.
            LastBackupStore.Store(SingletonHolder455.GetMainControl(), LastBackupFactory.Create(SingletonHolder456.GetLast(SingletonHolder455.GetMainControl())))
            InsertBackupStore.Store(SingletonHolder455.GetMainControl(), InsertBackupFactory.Create(SingletonHolder457.GetInsert(SingletonHolder455.GetMainControl())))
            BottomBackupStore.Store(SingletonHolder455.GetMainControl(), BottomBackupFactory.Create(SingletonHolder535.GetBottom(SingletonHolder455.GetMainControl())))

            ' VB's And and Or do not short-circuit. LastStateChecker.IsValid and both mode
            ' comparisons therefore run even when FlagCheck fails. The foot mesh is reloaded only
            ' when the flag is on, Last is valid, and the mode matches either of the two mode
            ' strings.
            If FlagCheck.IsEnabled(cvDocumentSettings) And LastStateChecker.IsValid(cvLast) And (SingletonHolder574.CompareText(DocumentSettingsReader.GetMode(cvDocumentSettings), StringTable.GetString(3709), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Or SingletonHolder574.CompareText(DocumentSettingsReader.GetMode(cvDocumentSettings), StringTable.GetString(3696), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0)) Then
              ' The foot's stored id is looked up in doc's object table. TryCast returns Nothing
              ' when the found geometry is not a Mesh, so SetMesh can receive Nothing.
              MeshStoreWriter.SetMesh(cvFoot, TryCast(DimensionCaster.Cast(DimensionFactory2.FindGeometry(DocumentAccess2.GetObjectTable(doc), FootMeshIdReader.GetId(cvFoot))), Mesh))
            End If

            ' Ready state is cleared again right before the interactive pick.
            CommandState.SetReady(IntTable.GetInt(0) <> 0)

            ' Prompts with string 3656 and accepts any object type. The result goes into
            ' footHalluxMeshClusterCurves.
            MultiObjectPicker.Pick(StringTable.GetString(3656), IntTable.GetInt(2) <> 0, ObjectType.AnyObject, footHalluxMeshClusterCurves)
            ' Stores the selection reader's current selection into the settings right after
            ' picking. This happens whether or not the pick returned objects.
            SelectionStore.SetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()), SelectionReader.GetSelection())

            ' An empty pick disables the selector controls again and restores the ready state. No
            ' result value is assigned on this path.
            If footHalluxMeshClusterCurves Is Nothing Then
              ' These calls reset the three selectors that were toggled with the table-2 flag
              ' before the pick. The layer-name mappers are left as they were.
              FlagSetter.SetEnabled(SurfaceSelector2.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
              ObjectSetter.Refresh(SurfaceSelector2.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
              FlagSetter.SetEnabled(TextSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
              ObjectSetter.Refresh(TextSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
              FlagSetter.SetEnabled(CurveSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
              ObjectSetter.Refresh(CurveSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
              CommandState.SetReady(IntTable.GetInt(2) <> 0)
            Else
              ' Walks the picked references in array order and appends each object's attribute
              ' name to the settings' curve-name list. That list is not cleared in this method, so
              ' names already in it stay and take part in the matching below.
              Dim crv As ObjRef() = footHalluxMeshClusterCurves
              For index As Integer = IntTable.GetInt(0) To crv.Length - 1 Step IntTable.GetInt(2)
                Dim geo As ObjRef = crv(index)
                ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), MessageText.GetName(ObjectAccessor.GetAttributes(GripWrapper.GetObject(geo))))
              Next

              ' If the names include string 3665, a message shows the length of Last's first
              ' curve. The length is rounded to the digits given by table entry 2 and wrapped as
              ' prefix 3498, number, suffix 3513.
              If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(3665)) Then
                SingletonHolder478.ShowMessage(TextFormatter2.Concat(StringTable.GetString(3498), NumberFormatter.Format(SingletonHolder464.Round(CurveLengthCalculator.GetLength(FirstCurveReader.GetCurve(cvLast)), IntTable.GetInt(2))), StringTable.GetString(3513)), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(29386))
              End If

              ' The same report is shown for Last's second curve when string 3516 is present. If
              ' both names are present, both messages appear one after the other before the dialog
              ' below.
              If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(3516)) Then
                SingletonHolder478.ShowMessage(TextFormatter2.Concat(StringTable.GetString(3505), NumberFormatter.Format(SingletonHolder464.Round(CurveLengthCalculator.GetLength(SecondCurveReader.GetCurve(cvLast)), IntTable.GetInt(2))), StringTable.GetString(3513)), CType(IntTable.GetInt(0), MsgBoxStyle), StringTable.GetString(29386))
              End If

              ' Either length-report name sends the command to the cluster dialog instead of the
              ' view-editing path. After the dialog closes, view controls are switched with the
              ' table-0 flag and the settings' selection is cleared to Nothing. No Result is
              ' assigned here.
              If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(3516)) Or KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(3665)) Then
                SingletonHolder473.SetBusy(SingletonHolder455.GetMainControl(), IntTable.GetInt(0) <> 0)
                SingletonHolder475.SetEnabled(SingletonHolder474.ToControl(SingletonHolder455.GetMainControl().m_UserControl), IntTable.GetInt(2) <> 0)
                ClusterDialog.Show()
                ViewControls.SetEnabled(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()), IntTable.GetInt(0) <> 0)
                SelectionStore.SetSelection(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()), Nothing)
                CommandPrompt2.Run(StringTable.GetString(3463), IntTable.GetInt(0) <> 0)
                SingletonHolder572.Redraw(SingletonHolder531.GetViewTable(doc))
                CommandState.SetReady(IntTable.GetInt(2) <> 0)
              Else

                ' The four arrays below are fixed lists of reference names. A name list matching
                ' none of them counts as "no curve found". Array sizes and slot positions come
                ' from the table, so any slot that is not assigned keeps Nothing.
                Dim cvHalluxCluster As String() = New String(IntTable.GetInt(4) - 1) {}
                cvHalluxCluster(IntTable.GetInt(0)) = StringTable.GetString(3560)
                cvHalluxCluster(IntTable.GetInt(2)) = StringTable.GetString(3337)

                ' The foot cluster list repeats some strings (2036 and 654 appear twice). Because
                ' the loops below only raise a flag, a repeat has no effect on the result.
                Dim cvFootCluster As String() = New String(IntTable.GetInt(40) - 1) {}
                cvFootCluster(IntTable.GetInt(0)) = StringTable.GetString(2020)
                cvFootCluster(IntTable.GetInt(2)) = StringTable.GetString(2035)
                cvFootCluster(IntTable.GetInt(4)) = StringTable.GetString(2036)
                cvFootCluster(IntTable.GetInt(1)) = StringTable.GetString(1992)
                cvFootCluster(IntTable.GetInt(5)) = StringTable.GetString(1997)
                cvFootCluster(IntTable.GetInt(6)) = StringTable.GetString(1990)
                cvFootCluster(IntTable.GetInt(7)) = StringTable.GetString(1838)
                cvFootCluster(IntTable.GetInt(14)) = StringTable.GetString(2036)
                cvFootCluster(IntTable.GetInt(9)) = StringTable.GetString(1826)
                cvFootCluster(IntTable.GetInt(23)) = StringTable.GetString(1328)
                cvFootCluster(IntTable.GetInt(11)) = StringTable.GetString(1131)
                cvFootCluster(IntTable.GetInt(24)) = StringTable.GetString(1138)
                cvFootCluster(IntTable.GetInt(8)) = StringTable.GetString(907)
                cvFootCluster(IntTable.GetInt(25)) = StringTable.GetString(650)
                cvFootCluster(IntTable.GetInt(26)) = StringTable.GetString(654)
                cvFootCluster(IntTable.GetInt(10)) = StringTable.GetString(670)
                cvFootCluster(IntTable.GetInt(13)) = StringTable.GetString(654)
                cvFootCluster(IntTable.GetInt(27)) = StringTable.GetString(7712)
                cvFootCluster(IntTable.GetInt(28)) = StringTable.GetString(7743)
                cvFootCluster(IntTable.GetInt(29)) = StringTable.GetString(7728)
                cvFootCluster(IntTable.GetInt(16)) = StringTable.GetString(7733)
                cvFootCluster(IntTable.GetInt(30)) = StringTable.GetString(7342)
                cvFootCluster(IntTable.GetInt(31)) = StringTable.GetString(7315)
                cvFootCluster(IntTable.GetInt(32)) = StringTable.GetString(7401)
                cvFootCluster(IntTable.GetInt(12)) = StringTable.GetString(7394)
                cvFootCluster(IntTable.GetInt(41)) = StringTable.GetString(7399)
                cvFootCluster(IntTable.GetInt(42)) = StringTable.GetString(7416)
                cvFootCluster(IntTable.GetInt(43)) = StringTable.GetString(7421)
                cvFootCluster(IntTable.GetInt(44)) = StringTable.GetString(7409)
                cvFootCluster(IntTable.GetInt(45)) = StringTable.GetString(7361)
                cvFootCluster(IntTable.GetInt(19)) = StringTable.GetString(7388)
                cvFootCluster(IntTable.GetInt(46)) = StringTable.GetString(6977)
                cvFootCluster(IntTable.GetInt(34)) = StringTable.GetString(6836)
                cvFootCluster(IntTable.GetInt(47)) = StringTable.GetString(6815)
                cvFootCluster(IntTable.GetInt(48)) = StringTable.GetString(6883)
                cvFootCluster(IntTable.GetInt(49)) = StringTable.GetString(6884)
                cvFootCluster(IntTable.GetInt(50)) = StringTable.GetString(6905)
                cvFootCluster(IntTable.GetInt(51)) = StringTable.GetString(11897)
                cvFootCluster(IntTable.GetInt(52)) = StringTable.GetString(9228)
                cvFootCluster(IntTable.GetInt(53)) = StringTable.GetString(9325)
                cvFootCluster(IntTable.GetInt(54)) = StringTable.GetString(9330)
                cvFootCluster(IntTable.GetInt(55)) = StringTable.GetString(8982)
                cvFootCluster(IntTable.GetInt(56)) = StringTable.GetString(9084)
                cvFootCluster(IntTable.GetInt(57)) = StringTable.GetString(9032)
                cvFootCluster(IntTable.GetInt(58)) = StringTable.GetString(14792)

                Dim cvHalluxForm As String() = New String(IntTable.GetInt(8) - 1) {}
                cvHalluxForm(IntTable.GetInt(0)) = StringTable.GetString(14789)
                cvHalluxForm(IntTable.GetInt(2)) = StringTable.GetString(14807)
                cvHalluxForm(IntTable.GetInt(4)) = StringTable.GetString(14625)
                cvHalluxForm(IntTable.GetInt(1)) = StringTable.GetString(14640)
                cvHalluxForm(IntTable.GetInt(5)) = StringTable.GetString(14644)
                cvHalluxForm(IntTable.GetInt(6)) = StringTable.GetString(14601)
                cvHalluxForm(IntTable.GetInt(7)) = StringTable.GetString(14594)
                cvHalluxForm(IntTable.GetInt(14)) = StringTable.GetString(14599)
                cvHalluxForm(IntTable.GetInt(9)) = StringTable.GetString(14610)
                cvHalluxForm(IntTable.GetInt(23)) = StringTable.GetString(14697)
                cvHalluxForm(IntTable.GetInt(11)) = StringTable.GetString(14701)
                cvHalluxForm(IntTable.GetInt(24)) = StringTable.GetString(14497)

                Dim cvFootForm As String() = New String(IntTable.GetInt(5) - 1) {}
                cvFootForm(IntTable.GetInt(0)) = StringTable.GetString(14517)
                cvFootForm(IntTable.GetInt(2)) = StringTable.GetString(14489)
                cvFootForm(IntTable.GetInt(4)) = StringTable.GetString(14530)
                cvFootForm(IntTable.GetInt(1)) = StringTable.GetString(14559)

                ' Starts from the table-0 flag. The loops below can only overwrite it with the
                ' table-2 flag and never reset it.
                Dim curveFound As Boolean = IntTable.GetInt(0) <> 0

                ' The four loops together compute "does the name list contain at least one name
                ' from any of the four arrays". Example: if the list holds only string 1992, the
                ' hallux loop leaves the flag alone, the foot cluster loop sets it, and the last
                ' two loops leave it set. Swapping the loop order would not change the outcome.
                For index As Integer = IntTable.GetInt(0) To cvHalluxCluster.Length - 1 Step IntTable.GetInt(2)
                  Dim cs As String = cvHalluxCluster(index)
                  If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), cs) Then
                    curveFound = IntTable.GetInt(2) <> 0
                  End If
                Next

                For index As Integer = IntTable.GetInt(0) To cvFootCluster.Length - 1 Step IntTable.GetInt(2)
                  Dim cs As String = cvFootCluster(index)
                  If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), cs) Then
                    curveFound = IntTable.GetInt(2) <> 0
                  End If
                Next

                For index As Integer = IntTable.GetInt(0) To cvHalluxForm.Length - 1 Step IntTable.GetInt(2)
                  Dim cs As String = cvHalluxForm(index)
                  If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), cs) Then
                    curveFound = IntTable.GetInt(2) <> 0
                  End If
                Next

                For index As Integer = IntTable.GetInt(0) To cvFootForm.Length - 1 Step IntTable.GetInt(2)
                  Dim cs As String = cvFootForm(index)
                  If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), cs) Then
                    curveFound = IntTable.GetInt(2) <> 0
                  End If
                Next

                ' The first picked object, at the position given by table entry 0, is compared by
                ' attribute id with four selector controls. The first match sets the cluster name.
                ' When none match, the cluster name keeps whatever value it already had.
                If ObjectIdReader.GetId(ObjectAccessor.GetAttributes(GripWrapper.GetObject(footHalluxMeshClusterCurves(IntTable.GetInt(0))))) = ControlIdReader.GetId(SolidSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()))) Then
                  ClusterNameWriter.SetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()), StringTable.GetString(14376))
                ElseIf ObjectIdReader.GetId(ObjectAccessor.GetAttributes(GripWrapper.GetObject(footHalluxMeshClusterCurves(IntTable.GetInt(0))))) = ControlIdReader.GetId(PointSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()))) Then
                  ClusterNameWriter.SetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()), StringTable.GetString(14381))
                ElseIf ObjectIdReader.GetId(ObjectAccessor.GetAttributes(GripWrapper.GetObject(footHalluxMeshClusterCurves(IntTable.GetInt(0))))) = ControlIdReader.GetId(CurveControlSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()))) Then
                  ClusterNameWriter.SetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()), StringTable.GetString(14372))
                ElseIf ObjectIdReader.GetId(ObjectAccessor.GetAttributes(GripWrapper.GetObject(footHalluxMeshClusterCurves(IntTable.GetInt(0))))) = ControlIdReader.GetId(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()))) Then
                  ' This writes string 3560, the same string tested later to choose the
                  ' measurement form. Picking the object whose id equals LayerNameMapperA's
                  ' control therefore leads to the measurement form whenever a curve name was
                  ' found.
                  ClusterNameWriter.SetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()), StringTable.GetString(3560))
                End If

                ' No reference name matched. All five controls toggled before the pick are reset,
                ' ready is restored, and the Result from table entry 0 is returned without drawing
                ' or moving any view.
                If If(curveFound, 1, 0) = IntTable.GetInt(0) Then

                  FlagSetter.SetEnabled(SurfaceSelector2.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                  ObjectSetter.Refresh(SurfaceSelector2.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                  FlagSetter.SetEnabled(TextSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                  ObjectSetter.Refresh(TextSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                  FlagSetter.SetEnabled(CurveSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                  ObjectSetter.Refresh(CurveSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                  FlagSetter.SetEnabled(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                  ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                  FlagSetter.SetEnabled(LayerNameMapperB.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                  ObjectSetter.Refresh(LayerNameMapperB.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                  CommandState.SetReady(IntTable.GetInt(2) <> 0)
                  commandResult = CType(IntTable.GetInt(0), Result)

                Else

                  CommandState.SetReady(IntTable.GetInt(0) <> 0)
                  ' From here the view controls are switched with the table-2 flag, the opposite
                  ' of the table-0 flag the cluster-dialog path uses.
                  ViewControls.SetEnabled(cvDocumentSettings, IntTable.GetInt(2) <> 0)

                  ' Rewrites direction-neutral names into direction-specific ones before the
                  ' named-view steps use them. Each block re-reads the active viewport's camera
                  ' direction, so a test reflects the view at the moment it runs.
                  Dim viewDirection As Vector3d

                  ' For name 1992: the angle test against double 119 chooses between a single
                  ' fallback name (14264) and a two-way choice. In the two-way choice, the B
                  ' component compared with double 13 picks 14393 or 14387, and a reversed Last
                  ' swaps which of the two is used. In every case 1992 is removed after its
                  ' replacement is added.
                  If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1992)) Then
                    viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                    ' The angle test turns "angle below double 119" into 1 or 0 and compares it
                    ' with table entry 0. Changing either the threshold or the entry changes which
                    ' branch a given camera takes.
                    If If(Not (VectorAxisClassifierC.GetAngle(viewDirection) >= IntTable.GetDouble(119)), 1, 0) = IntTable.GetInt(0) Then
                      If If(CurveAnalyzer.IsReversed(cvLast), 1, 0) = IntTable.GetInt(0) Then
                        viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                        If VectorAxisClassifierB.GetComponent(viewDirection) < IntTable.GetDouble(13) Then
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14393))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1992))
                        Else
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14387))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1992))
                        End If
                      Else
                        viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                        If VectorAxisClassifierB.GetComponent(viewDirection) < IntTable.GetDouble(13) Then
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14387))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1992))
                        Else
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14393))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1992))
                        End If
                      End If
                    Else
                      ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14264))
                      ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1992))
                    End If
                  End If

                  ' Same decision tree as for 1992, applied to name 1997 with replacements 12432,
                  ' 12529 and fallback 12342. A list containing both names gets both rewritten
                  ' independently.
                  If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1997)) Then
                    viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                    If If(Not (VectorAxisClassifierC.GetAngle(viewDirection) >= IntTable.GetDouble(119)), 1, 0) = IntTable.GetInt(0) Then
                      If If(CurveAnalyzer.IsReversed(cvLast), 1, 0) = IntTable.GetInt(0) Then
                        viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                        If VectorAxisClassifierB.GetComponent(viewDirection) < IntTable.GetDouble(13) Then
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(12432))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1997))
                        Else
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(12529))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1997))
                        End If
                      Else
                        viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                        If VectorAxisClassifierB.GetComponent(viewDirection) < IntTable.GetDouble(13) Then
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(12529))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1997))
                        Else
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(12432))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1997))
                        End If
                      End If
                    Else
                      ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(12342))
                      ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(1997))
                    End If
                  End If

                  ' For name 2020, the two-way branch needs two conditions: the angle must pass
                  ' the double-119 test and also the double-7 test, combined with a
                  ' non-short-circuit And. Otherwise it falls back to 51748. That fallback name is
                  ' what later turns on the foot rotation and the mapper visibility steps.
                  If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(2020)) Then
                    viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                    Dim upperCheck As Boolean = If(Not (VectorAxisClassifierC.GetAngle(viewDirection) >= IntTable.GetDouble(119)), 1, 0) = IntTable.GetInt(0)
                    viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                    If upperCheck And If(Not (VectorAxisClassifierC.GetAngle(viewDirection) <= IntTable.GetDouble(7)), 1, 0) = IntTable.GetInt(0) Then
                      If If(CurveAnalyzer.IsReversed(cvLast), 1, 0) = IntTable.GetInt(0) Then
                        viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                        If VectorAxisClassifierB.GetComponent(viewDirection) < IntTable.GetDouble(13) Then
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(52178))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(2020))
                        Else
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(51981))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(2020))
                        End If
                      Else
                        viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                        If VectorAxisClassifierB.GetComponent(viewDirection) < IntTable.GetDouble(13) Then
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(51981))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(2020))
                        Else
                          ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(52178))
                          ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(2020))
                        End If
                      End If
                    Else
                      ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(51748))
                      ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(2020))
                    End If
                  End If

                  ' For name 14789, only a swap to 14807 happens, when the absolute angle compared
                  ' with double 28 yields the table-0 result. Here removal comes before addition,
                  ' which gives the same outcome because the two strings differ.
                  If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14789)) Then
                    viewDirection = CameraDirectionReader.GetDirection(ViewHandleResolver.GetViewport(ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))))
                    If If(AbsoluteDistanceProvider.Abs(VectorAxisClassifierC.GetAngle(viewDirection)) > IntTable.GetDouble(28), 1, 0) = IntTable.GetInt(0) Then
                      ListRemover.Remove(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14789))
                      ListAdder.Add(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14807))
                    End If
                  End If

                  ' A cluster name equal to string 3560 opens the measurement form instead of
                  ' re-orienting the view. The cluster name was set from the first picked object
                  ' above.
                  If SingletonHolder574.CompareText(ClusterNameReader.GetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(3560), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then

                    ' Each field gets a foot measure rounded to table-2 digits and formatted as
                    ' text. Field 5 is multiplied by double 120 first. Field 19 is multiplied by
                    ' double 32 and divided by double 31. Field 20 uses the other rounding helper,
                    ' which takes no digit count.
                    Dim footMeasurementForm As FootMeasurementForm = MeasurementFormFactory.Create()

                    ChartBinder.SetText(MeasurementField01.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(ScaleCalculator.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField02.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure02.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField03.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure03.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField04.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure04.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField05.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure05.GetValue(cvFoot) * IntTable.GetDouble(120), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField06.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure06.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField07.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure07.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField08.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure08.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField09.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure09.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField10.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure10.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField11.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure11.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField12.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure12.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField13.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure13.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField02.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure02.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField14.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure14.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField15.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure15.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField16.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure16.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField17.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure17.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField18.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(TolerancePolicy.GetValue(cvFoot), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField19.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder464.Round(FootMeasure19.GetValue(cvFoot) * IntTable.GetDouble(32) / IntTable.GetDouble(31), IntTable.GetInt(2))))
                    ChartBinder.SetText(MeasurementField20.GetControl(footMeasurementForm), NumberFormatter.Format(SingletonHolder465.Round(FootMeasure20.GetValue(cvFoot))))

                    ' The foot's side value is compared for exact equality with four table
                    ' doubles, and the first match checks one option button. A value equal to none
                    ' of them leaves every option unchecked.
                    If FootSideReader.GetSide(SingletonHolder479.GetFoot(SingletonHolder455.GetMainControl())) = IntTable.GetDouble(13) Then
                      CheckedSetter.SetChecked(SideOption1.GetButton(footMeasurementForm), IntTable.GetInt(2) <> 0)
                    ElseIf FootSideReader.GetSide(SingletonHolder479.GetFoot(SingletonHolder455.GetMainControl())) = IntTable.GetDouble(21) Then
                      CheckedSetter.SetChecked(SideOption2.GetButton(footMeasurementForm), IntTable.GetInt(2) <> 0)
                    ElseIf FootSideReader.GetSide(SingletonHolder479.GetFoot(SingletonHolder455.GetMainControl())) = IntTable.GetDouble(1) Then
                      CheckedSetter.SetChecked(SideOption3.GetButton(footMeasurementForm), IntTable.GetInt(2) <> 0)
                    ElseIf FootSideReader.GetSide(SingletonHolder479.GetFoot(SingletonHolder455.GetMainControl())) = IntTable.GetDouble(58) Then
                      CheckedSetter.SetChecked(SideOption4.GetButton(footMeasurementForm), IntTable.GetInt(2) <> 0)
                    End If

                    ' The form is shown modally with ColorSource's owner. The cleanup after it
                    ' runs only once the user closes the form.
                    DialogHost.ShowDialog(footMeasurementForm, ColorSource.GetOwner())

                    FlagSetter.SetEnabled(SurfaceSelector2.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                    ObjectSetter.Refresh(SurfaceSelector2.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(TextSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                    ObjectSetter.Refresh(TextSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(CurveSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                    ObjectSetter.Refresh(CurveSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    CommandPrompt2.Run(StringTable.GetString(3463), IntTable.GetInt(0) <> 0)
                    ' Redraw is switched on for the view table of the main control's document, not
                    ' the doc passed to RunCommand. The redraw that follows uses the same view
                    ' table.
                    DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViewTable(ShapeLookup.GetDocument(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    SingletonHolder572.Redraw(SingletonHolder531.GetViewTable(ShapeLookup.GetDocument(SingletonHolder455.GetMainControl())))
                    CommandState.SetReady(IntTable.GetInt(2) <> 0)
                    commandResult = CType(IntTable.GetInt(0), Result)

                  Else

                    ' When the settings flag is on, the settings are not locked, and the mode
                    ' matches one of the two mode strings, Last and the Insert outline are hidden
                    ' with the table-0 flag before drawing. Again, And and Or evaluate every
                    ' operand.
                    If FlagCheck.IsEnabled(cvDocumentSettings) And If(SettingsLockReader.IsLocked(cvDocumentSettings), 1, 0) = IntTable.GetInt(0) And (SingletonHolder574.CompareText(DocumentSettingsReader.GetMode(cvDocumentSettings), StringTable.GetString(3709), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Or SingletonHolder574.CompareText(DocumentSettingsReader.GetMode(cvDocumentSettings), StringTable.GetString(3696), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0)) Then
                      LastVisibility.SetVisible(cvLast, doc, IntTable.GetInt(0) <> 0)
                      InsertVisibility.SetVisible(cvInsert, doc, IntTable.GetInt(0) <> 0)
                      InsertOutlineVisibility.SetVisible(cvInsert, doc, IntTable.GetInt(0) <> 0)
                    End If

                    ' The plugin view's current camera is saved as named view 51475. It is
                    ' restored after the view is temporarily re-oriented, and used as the fallback
                    ' target at the end.
                    ViewAnnotator.Add(DocumentReader.GetNamedViews(doc), StringTable.GetString(51475), ViewportTools.GetViewportId(SingletonHolder532.GetView(SingletonHolder455.GetMainControl())))
                    SingletonHolder533.SetActiveView(SingletonHolder531.GetViewTable(doc), SingletonHolder532.GetView(SingletonHolder455.GetMainControl()))
                    ' Redraw is switched with the table-0 flag while the models are redrawn and
                    ' the camera is moved. It is switched back with the table-2 flag after the
                    ' named views are set up, switched with table-0 again, and switched back once
                    ' more before the final redraw.
                    DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViewTable(doc), IntTable.GetInt(0) <> 0)

                    ' The three models are drawn into doc and the scene is updated. This sequence
                    ' runs three times in this branch: here, after the zoom, and after the curve
                    ' view is restored.
                    LastDrawer.Draw(SingletonHolder456.GetLast(SingletonHolder455.GetMainControl()), doc)
                    InsertDrawer.Draw(SingletonHolder457.GetInsert(SingletonHolder455.GetMainControl()), doc)
                    BottomDrawer.Draw(SingletonHolder535.GetBottom(SingletonHolder455.GetMainControl()), doc)
                    SceneUpdater.Update(doc)

                    ' The model matching the cluster name (14376 Last, 14381 Insert, 14372 Bottom)
                    ' is highlighted. An unmatched name highlights nothing.
                    If SingletonHolder574.CompareText(ClusterNameReader.GetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14376), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                      LastHighlighter.Highlight(SingletonHolder456.GetLast(SingletonHolder455.GetMainControl()), doc)
                    ElseIf SingletonHolder574.CompareText(ClusterNameReader.GetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14381), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                      InsertHighlighter.Highlight(SingletonHolder457.GetInsert(SingletonHolder455.GetMainControl()), doc)
                    ElseIf SingletonHolder574.CompareText(ClusterNameReader.GetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14372), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                      BottomHighlighter.Highlight(SingletonHolder535.GetBottom(SingletonHolder455.GetMainControl()), doc)
                    End If

                    Dim cameraPlane As Plane
                    Dim rotatedAxis As Vector3d

                    ' This compound condition reappears several times. It requires the settings
                    ' element value to equal the table-2 flag and the curve-name count to equal
                    ' table entry 2. Each occurrence re-evaluates the current state rather than
                    ' reusing an earlier result.
                    If DocumentStateChecker.IsTrue(ObjectAnd.Combine(ValueAdapter.AreEqual(ElementReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0), CObj(CountReader.GetCount(ObjectKindResolver.GetCurveNames(cvDocumentSettings)) = IntTable.GetInt(2)))) Then
                      ' Name 51748 is present only when the 2020 rewrite took its fallback branch.
                      ' Only then does mapper A's visibility depend on whether the foot has an id.
                      If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(51748)) Then
                        ' An empty foot Guid hides mapper A. Otherwise the mapper is shown and
                        ' enabled so the foot can be reached through it.
                        If GuidComparer.AreEqual(FootGuidReader.GetId(SingletonHolder479.GetFoot(SingletonHolder455.GetMainControl())), Guid.Empty) Then
                          ObjectFlagWriter.SetVisible(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                          ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                        Else
                          ObjectFlagWriter.SetVisible(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                          FlagSetter.SetEnabled(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                          ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                        End If

                        ' The two orientation flags, each matched against the table-0 or table-2
                        ' flag, select one of four camera setups for the plugin's viewport. Two
                        ' setups use the plane's axis and normal as direction and up, in opposite
                        ' roles. The other two use fixed vectors built from table doubles.
                        ' PlaneFactory2.GetPlane is called again before each component is read.
                        If DocumentStateChecker.IsTrue(ObjectAnd.Combine(ValueAdapter.AreEqual(OrientationFlagA.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(0) <> 0), IntTable.GetInt(0) <> 0), ValueAdapter.AreEqual(OrientationFlagB.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(0) <> 0), IntTable.GetInt(0) <> 0))) Then
                          Dim targetViewport As RhinoViewport = ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetMainControl()))
                          cameraPlane = PlaneFactory2.GetPlane()
                          Dim cameraOrigin As Point3d = PointFactory2.GetOrigin(cameraPlane)
                          cameraPlane = PlaneFactory2.GetPlane()
                          Dim cameraDirection As Vector3d = PlaneAxisGetter.GetAxis(cameraPlane)
                          cameraPlane = PlaneFactory2.GetPlane()
                          ViewportConfigurator.Orient(targetViewport, cameraOrigin, cameraDirection, NormalCalc.GetNormal(cameraPlane), IntTable.GetInt(2) <> 0)
                        ElseIf DocumentStateChecker.IsTrue(ObjectAnd.Combine(ValueAdapter.AreEqual(OrientationFlagA.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0), ValueAdapter.AreEqual(OrientationFlagB.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0))) Then
                          Dim targetViewport As RhinoViewport = ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetMainControl()))
                          cameraPlane = PlaneFactory2.GetPlane()
                          Dim cameraOrigin As Point3d = PointFactory2.GetOrigin(cameraPlane)
                          cameraPlane = PlaneFactory2.GetPlane()
                          Dim cameraDirection As Vector3d = NormalCalc.GetNormal(cameraPlane)
                          cameraPlane = PlaneFactory2.GetPlane()
                          ViewportConfigurator.Orient(targetViewport, cameraOrigin, cameraDirection, PlaneAxisGetter.GetAxis(cameraPlane), IntTable.GetInt(2) <> 0)
                        ElseIf DocumentStateChecker.IsTrue(ObjectAnd.Combine(ValueAdapter.AreEqual(OrientationFlagA.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0), ValueAdapter.AreEqual(OrientationFlagB.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(0) <> 0), IntTable.GetInt(0) <> 0))) Then
                          Dim targetViewport As RhinoViewport = ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetMainControl()))
                          cameraPlane = PlaneFactory2.GetPlane()
                          ViewportConfigurator.Orient(targetViewport, PointFactory2.GetOrigin(cameraPlane), New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(27), IntTable.GetDouble(13)), New Vector3d(IntTable.GetDouble(21), IntTable.GetDouble(13), IntTable.GetDouble(13)), IntTable.GetInt(2) <> 0)
                        ElseIf DocumentStateChecker.IsTrue(ObjectAnd.Combine(ValueAdapter.AreEqual(OrientationFlagA.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(0) <> 0), IntTable.GetInt(0) <> 0), ValueAdapter.AreEqual(OrientationFlagB.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0))) Then
                          Dim targetViewport As RhinoViewport = ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetMainControl()))
                          cameraPlane = PlaneFactory2.GetPlane()
                          ViewportConfigurator.Orient(targetViewport, PointFactory2.GetOrigin(cameraPlane), New Vector3d(IntTable.GetDouble(21), IntTable.GetDouble(13), IntTable.GetDouble(13)), New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(27), IntTable.GetDouble(13)), IntTable.GetInt(2) <> 0)
                        End If

                        ' When the rotation flag matches, the camera is set up again. A vector
                        ' built from doubles 21, 13 and 13 is rotated by Last's angle about the
                        ' unit axis and used as the camera direction. This replaces whichever
                        ' orientation the flag pair chose above.
                        If FlagEvaluator.Matches(RotationFlagReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0) Then
                          rotatedAxis = New Vector3d(IntTable.GetDouble(21), IntTable.GetDouble(13), IntTable.GetDouble(13))
                          VectorMath.Rotate(rotatedAxis, CurveLengthProvider.GetAngle(cvLast), UnitVectorProvider.GetAxis())
                          Dim targetViewport As RhinoViewport = ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetMainControl()))
                          cameraPlane = PlaneFactory2.GetPlane()
                          Dim cameraOrigin As Point3d = PointFactory2.GetOrigin(cameraPlane)
                          Dim cameraDirection As Vector3d = rotatedAxis
                          cameraPlane = PlaneFactory2.GetPlane()
                          ViewportConfigurator.Orient(targetViewport, cameraOrigin, cameraDirection, NormalCalc.GetNormal(cameraPlane), IntTable.GetInt(2) <> 0)
                        End If
                      Else
                        ' Without name 51748, mapper A is hidden and the viewport is aimed along
                        ' the settings' sketch plane axis, with the plane normal as up.
                        ObjectFlagWriter.SetVisible(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                        Dim targetViewport As RhinoViewport = ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetMainControl()))
                        cameraPlane = SketchPlaneReader.GetPlane(cvDocumentSettings)
                        Dim cameraOrigin As Point3d = PointFactory2.GetOrigin(cameraPlane)
                        cameraPlane = SketchPlaneReader.GetPlane(cvDocumentSettings)
                        Dim cameraDirection As Vector3d = PlaneAxisGetter.GetAxis(cameraPlane)
                        cameraPlane = SketchPlaneReader.GetPlane(cvDocumentSettings)
                        ViewportConfigurator.Orient(targetViewport, cameraOrigin, cameraDirection, NormalCalc.GetNormal(cameraPlane), IntTable.GetInt(2) <> 0)
                      End If
                    End If

                    ' The extended flag shows mapper A again, even if it was hidden just above.
                    ' The same check is repeated after the later visibility block.
                    If FlagEvaluator.Matches(ExtendedFlagReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0) Then
                      ObjectFlagWriter.SetVisible(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                      ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    End If

                    ' The test is at the bottom, so the body runs at least once. Each pass
                    ' refreshes the plugin viewport and sets doc's construction plane to the
                    ' sketch plane. The pass count is set by table entries 1 and 2.
                    Dim zoomPass As Integer = IntTable.GetInt(0)
                    Do
                      ViewportRefresher.Refresh(ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetMainControl())))
                      ConstructionPlaneWriter.SetPlane(doc, SketchPlaneReader.GetPlane(cvDocumentSettings))
                      zoomPass = zoomPass + IntTable.GetInt(2)
                    Loop While zoomPass <= IntTable.GetInt(1)

                    ' Zooms to a square screen window from the pixel origin. Its side is Last's
                    ' length times double 83, rounded, then truncated by Fix before CInt. For
                    ' example, a product of 250.0 gives the corner (250, 250). A product beyond
                    ' the Integer range makes CInt throw an OverflowException.
                    ViewportZoomer.ZoomWindow(ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetMainControl())), New System.Drawing.Point(IntTable.GetInt(0), IntTable.GetInt(0)), New System.Drawing.Point(CInt(Fix(SingletonHolder465.Round(SingletonHolder468.GetLength(cvLast) * IntTable.GetDouble(83)))), CInt(Fix(SingletonHolder465.Round(SingletonHolder468.GetLength(cvLast) * IntTable.GetDouble(83))))))

                    ' Under the compound condition, the oriented camera is saved as a named view
                    ' under the first curve name. The view saved earlier as 51475 is then
                    ' restored, so the plugin view goes back to its earlier camera while the
                    ' curve's camera stays stored by name.
                    If DocumentStateChecker.IsTrue(ObjectAnd.Combine(ValueAdapter.AreEqual(ElementReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0), CObj(CountReader.GetCount(ObjectKindResolver.GetCurveNames(cvDocumentSettings)) = IntTable.GetInt(2)))) Then
                      ViewAnnotator.Add(DocumentReader.GetNamedViews(doc), ListItemReader.GetItem(ObjectKindResolver.GetCurveNames(cvDocumentSettings), IntTable.GetInt(0)), ViewportTools.GetViewportId(SingletonHolder532.GetView(SingletonHolder455.GetMainControl())))
                      Dim savedViewIndex As Integer = NamedViewFinder.Find(DocumentReader.GetNamedViews(doc), StringTable.GetString(51475))
                      NamedViewRestorer.Restore(DocumentReader.GetNamedViews(doc), savedViewIndex, SingletonHolder532.GetView(SingletonHolder455.GetMainControl()), IntTable.GetInt(0) <> 0)
                    End If

                    LastDrawer.Draw(SingletonHolder456.GetLast(SingletonHolder455.GetMainControl()), doc)
                    InsertDrawer.Draw(SingletonHolder457.GetInsert(SingletonHolder455.GetMainControl()), doc)
                    BottomDrawer.Draw(SingletonHolder535.GetBottom(SingletonHolder455.GetMainControl()), doc)
                    SceneUpdater.Update(doc)
                    ' Suspension is switched on only while the model matching the cluster name is
                    ' picked in doc, and switched off right after. This keeps the pick inside a
                    ' suspended state.
                    SingletonHolder534.SetSuspended(SingletonHolder455.GetMainControl(), IntTable.GetInt(2) <> 0)

                    If SingletonHolder574.CompareText(ClusterNameReader.GetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14376), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                      LastSelector.Pick(SingletonHolder456.GetLast(SingletonHolder455.GetMainControl()), doc, IntTable.GetInt(0) <> 0)
                    ElseIf SingletonHolder574.CompareText(ClusterNameReader.GetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14381), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                      InsertSelector.Pick(SingletonHolder457.GetInsert(SingletonHolder455.GetMainControl()), doc, IntTable.GetInt(0) <> 0)
                    ElseIf SingletonHolder574.CompareText(ClusterNameReader.GetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14372), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                      BottomSelector.Pick(SingletonHolder535.GetBottom(SingletonHolder455.GetMainControl()), doc, IntTable.GetInt(0) <> 0)
                    End If

                    SingletonHolder534.SetSuspended(SingletonHolder455.GetMainControl(), IntTable.GetInt(0) <> 0)

                    ' Recomputes mapper A's visibility after drawing, with the same rules as
                    ' before: a foot id is needed when 51748 is present, and the mapper is hidden
                    ' otherwise.
                    If DocumentStateChecker.IsTrue(ObjectAnd.Combine(ValueAdapter.AreEqual(ElementReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0), CObj(CountReader.GetCount(ObjectKindResolver.GetCurveNames(cvDocumentSettings)) = IntTable.GetInt(2)))) Then
                      If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(51748)) Then
                        If GuidComparer.AreEqual(FootGuidReader.GetId(SingletonHolder479.GetFoot(SingletonHolder455.GetMainControl())), Guid.Empty) Then
                          ObjectFlagWriter.SetVisible(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                          ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                        Else
                          ObjectFlagWriter.SetVisible(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                          FlagSetter.SetEnabled(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                          ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                        End If
                      Else
                        ObjectFlagWriter.SetVisible(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                        ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                      End If
                    Else
                      ObjectFlagWriter.SetVisible(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(0) <> 0)
                      ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    End If

                    If FlagEvaluator.Matches(ExtendedFlagReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0) Then
                      ObjectFlagWriter.SetVisible(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                      ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    End If

                    DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViewTable(doc), IntTable.GetInt(2) <> 0)

                    If DocumentStateChecker.IsTrue(ObjectAnd.Combine(ValueAdapter.AreEqual(ElementReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0), CObj(CountReader.GetCount(ObjectKindResolver.GetCurveNames(cvDocumentSettings)) = IntTable.GetInt(2)))) Then
                      ' Under the compound condition, the named view stored for the first curve
                      ' name is applied to the plugin view. It is animated when the settings
                      ' request animation and restored directly otherwise.
                      Dim curveViewIndex As Integer = NamedViewFinder.Find(DocumentReader.GetNamedViews(doc), ListItemReader.GetItem(ObjectKindResolver.GetCurveNames(cvDocumentSettings), IntTable.GetInt(0)))
                      If AnimationSetting.IsAnimated(cvDocumentSettings) Then
                        NamedViewAnimator.Restore(DocumentReader.GetNamedViews(doc), curveViewIndex, SingletonHolder532.GetView(SingletonHolder455.GetMainControl()), IntTable.GetInt(0) <> 0)
                      Else
                        NamedViewRestorer.Restore(DocumentReader.GetNamedViews(doc), curveViewIndex, SingletonHolder532.GetView(SingletonHolder455.GetMainControl()), IntTable.GetInt(0) <> 0)
                      End If
                    End If

                    LastDrawer.Draw(SingletonHolder456.GetLast(SingletonHolder455.GetMainControl()), doc)
                    InsertDrawer.Draw(SingletonHolder457.GetInsert(SingletonHolder455.GetMainControl()), doc)
                    BottomDrawer.Draw(SingletonHolder535.GetBottom(SingletonHolder455.GetMainControl()), doc)
                    SceneUpdater.Update(doc)

                    If SingletonHolder574.CompareText(ClusterNameReader.GetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14376), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                      LastHighlighter.Highlight(SingletonHolder456.GetLast(SingletonHolder455.GetMainControl()), doc)
                    ElseIf SingletonHolder574.CompareText(ClusterNameReader.GetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14381), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                      InsertHighlighter.Highlight(SingletonHolder457.GetInsert(SingletonHolder455.GetMainControl()), doc)
                    ElseIf SingletonHolder574.CompareText(ClusterNameReader.GetName(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(14372), IntTable.GetInt(0) <> 0) = IntTable.GetInt(0) Then
                      BottomHighlighter.Highlight(SingletonHolder535.GetBottom(SingletonHolder455.GetMainControl()), doc)
                    End If

                    ' Runs prompt string 3463 and redraws the plugin view so the restored camera
                    ' and the highlights appear together.
                    CommandPrompt2.Run(StringTable.GetString(3463), IntTable.GetInt(0) <> 0)
                    ViewRedraw.Redraw(SingletonHolder532.GetView(SingletonHolder455.GetMainControl()))

                    If DocumentStateChecker.IsTrue(ObjectAnd.Combine(ValueAdapter.AreEqual(ElementReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0), CObj(CountReader.GetCount(ObjectKindResolver.GetCurveNames(cvDocumentSettings)) = IntTable.GetInt(2)))) Then
                      Dim activeView As RhinoView = ActiveViewGetter.GetActiveView(SingletonHolder531.GetViewTable(doc))
                      ' The If chain yields table entry 0 when there is no active view. Otherwise
                      ' it yields 1 when the viewport visibility, turned into 1 or 0, equals table
                      ' entry 0, and 0 when it does not. The viewport is committed, the prompt
                      ' runs and the active view is redrawn only when the result differs from 0.
                      If If(activeView Is Nothing, IntTable.GetInt(0), If(If(ViewportVisibility.IsVisible(ViewHandleResolver.GetViewport(activeView)), 1, 0) = IntTable.GetInt(0), 1, 0)) <> 0 Then
                        ViewportCommit.Apply(ViewHandleResolver.GetViewport(activeView), IntTable.GetInt(2) <> 0)
                        CommandPrompt2.Run(StringTable.GetString(3463), IntTable.GetInt(0) <> 0)
                        ViewRedraw.Redraw(activeView)
                      End If
                    End If

                    ' With name 51748 present, the foot object is transformed in doc's object
                    ' table by a rotation built from table doubles 13, 13 and 90.
                    If KeyMatcher.Contains(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), StringTable.GetString(51748)) Then
                      Dim rotation As Transform = RotationFactory.Create(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(90))
                      ObjectTransformer.Transform(DocumentAccess2.GetObjectTable(doc), FootGuidReader.GetId(SingletonHolder479.GetFoot(SingletonHolder455.GetMainControl())), rotation, IntTable.GetInt(2) <> 0)
                    End If

                    ' Eleven selector controls are toggled with the table-2 flag and refreshed,
                    ' the opposite of the table-0 resets on the other exits. This includes the
                    ' five toggled before the pick.
                    FlagSetter.SetEnabled(SolidSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(SolidSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(ViewSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(ViewSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(SurfaceSelector2.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(SurfaceSelector2.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(PointSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(PointSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(TextStyleSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(TextStyleSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(TextSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(TextSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(CurveControlSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(CurveControlSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(MeshSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(MeshSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(CurveSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(CurveSelector.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(LayerNameMapperC.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(LayerNameMapperC.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))
                    FlagSetter.SetEnabled(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), IntTable.GetInt(2) <> 0)
                    ObjectSetter.Refresh(LayerNameMapperA.GetControl(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())))

                    ' The document's modified flag is set with the table-0 flag just before redraw
                    ' is switched off for the last camera step.
                    ModifiedFlagWriter.SetModified(DocumentStateSource.Get(doc), IntTable.GetInt(0) <> 0)
                    DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViewTable(doc), IntTable.GetInt(0) <> 0)

                    Dim namedViewPosition As Integer
                    ' When the name count equals table entry 2, the first curve name's view is
                    ' looked up; otherwise view 51475 is used. Because the restore below requires
                    ' the same count test, under that condition it always restores the curve's
                    ' view.
                    If CountReader.GetCount(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()))) = IntTable.GetInt(2) Then
                      namedViewPosition = NamedViewFinder.Find(DocumentReader.GetNamedViews(doc), ListItemReader.GetItem(ObjectKindResolver.GetCurveNames(cvDocumentSettings), IntTable.GetInt(0)))
                    Else
                      namedViewPosition = NamedViewFinder.Find(DocumentReader.GetNamedViews(doc), StringTable.GetString(51475))
                    End If

                    If DocumentStateChecker.IsTrue(ObjectAnd.Combine(ValueAdapter.AreEqual(ElementReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0), CObj(CountReader.GetCount(ObjectKindResolver.GetCurveNames(cvDocumentSettings)) = IntTable.GetInt(2)))) Then
                      NamedViewRestorer.Restore(DocumentReader.GetNamedViews(doc), namedViewPosition, SingletonHolder532.GetView(SingletonHolder455.GetMainControl()), IntTable.GetInt(0) <> 0)
                    End If

                    ' A prompt with string 51149 runs when fewer names than table entry 4 remain
                    ' and the settings element value matches the table-2 flag.
                    If DocumentStateChecker.IsTrue(ObjectAnd.Combine(CObj(CountReader.GetCount(ObjectKindResolver.GetCurveNames(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl()))) < IntTable.GetInt(4)), ValueAdapter.AreEqual(ElementReader.GetValue(SingletonHolder476.GetSettings(SingletonHolder455.GetMainControl())), CObj(IntTable.GetInt(2) <> 0), IntTable.GetInt(0) <> 0))) Then
                      CommandPrompt2.Run(StringTable.GetString(51149), IntTable.GetInt(0) <> 0)
                    End If

                    ' The final refresh, prompt, ready restore, redraw enabling and redraw happen
                    ' in this order, so the view is redrawn after the ready state and redraw are
                    ' back on. The Result from table entry 0 is returned.
                    ViewportRefresher.Refresh(ViewHandleResolver.GetViewport(SingletonHolder532.GetView(SingletonHolder455.GetMainControl())))
                    CommandPrompt2.Run(StringTable.GetString(3463), IntTable.GetInt(0) <> 0)
                    CommandState.SetReady(IntTable.GetInt(2) <> 0)
                    DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViewTable(doc), IntTable.GetInt(2) <> 0)
                    SingletonHolder572.Redraw(SingletonHolder531.GetViewTable(doc))
                    commandResult = CType(IntTable.GetInt(0), Result)

                  End If

                End If

              End If

            End If

          End If

        End If

      End If

      ' On paths that never assign the variable, the default value of the Result enum is returned,
      ' which in RhinoCommon is Result.Success.
      Return commandResult

    End Function

  End Class

End Namespace
