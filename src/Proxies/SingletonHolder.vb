''' <summary>
''' Forwards single member accesses for the plug-in singleton, its active Last, Insert, Bottom and
''' Foot models, document settings, Windows Forms controls and RhinoCommon objects. Each method body
''' is one statement with no checks, caching or state of its own. Control runs from
''' SingletonHolder455 (the plug-in instance) through the active-model holders 456, 457, 479, 535
''' and 476 to per-property holders that each read or write one field of that model. Many classes
''' give several names to one access, and a name does not always describe what it does, so the
''' member inside the statement is what counts. Setters and getters for one property sit in separate
''' classes, and Bottom dimensions also have separate holders for their document object Guids.
''' </summary>
Friend NotInheritable Class SingletonHolder455
    ''' <summary>
    ''' Every method in this class returns the same shared BrariRexPlugIn.Instance, so the choice of
    ''' name changes nothing. That instance feeds the other holders; for example,
    ''' SingletonHolder456.GetValue(SingletonHolder455.Instance()) gives the active Last.
    ''' </summary>
    Friend Shared Function ActiveDoc() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function ActiveDocument() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function Current() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function [Get]() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function GetActiveDocument() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function GetCurrentId() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function GetDocument() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function GetDocumentIndex() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function GetInstance() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function GetMainControl() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function GetMainWindow() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function GetPlugIn() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function GetReference() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function GetValue() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function Instance() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
    Friend Shared Function Invoke() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
End Class

''' <summary>
''' Every method returns p.LastActive, the Last that the ShapeReader, ShapeWriter and ShellHolder
''' classes take as input. Passing Nothing for p throws NullReferenceException at the property read.
''' </summary>
Friend NotInheritable Class SingletonHolder456
    Friend Shared Function Find(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function [Get](p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetActiveLast(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetCurrent(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetCurrentLast(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetData(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetLast(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetLastCut(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetLastSettings(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetMeasurements(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetModel(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetNotes(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetOutline(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetShared(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetState(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetTarget(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function Invoke(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function LastPart(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
    Friend Shared Function Resolve(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
End Class

''' <summary>
''' Every method returns p.InsertActive, the Insert that ShapeSource, the SidePlane readers and
''' writers and the segment holders SingletonHolder536 to 570 work on.
''' </summary>
Friend NotInheritable Class SingletonHolder457
    Friend Shared Function GetActiveInsert(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetCurrentInsert(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetData(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetFoot(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetInsert(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetInsertParameters(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetInsertSettings(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetLastInsert(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetModel(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetOptions(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetSettings(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetTarget(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function InsertPart(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
    Friend Shared Function Invoke(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
End Class

''' <summary>
''' Every method calls p.CheckLicense afresh rather than reading a stored answer, so each call
''' repeats whatever work CheckLicense does. A caller testing it repeatedly can keep the result in a
''' local.
''' </summary>
Friend NotInheritable Class SingletonHolder471
    Friend Shared Function Check(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function HasActiveLast(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function HasLast(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function Invoke(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsActivated(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsActive(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsBlocked(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsEnabled(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsInstalled(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsLicensed(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsPanelVisible(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsPreselected(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsReady(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsSignedIn(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function IsValid(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
    Friend Shared Function tau(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.CheckLicense()
    End Function
End Class

''' <summary>
''' Every method calls p.Preview() and nothing else, whatever its name, so each one behaves exactly
''' like Preview.
''' </summary>
Friend NotInheritable Class SingletonHolder472
    Friend Shared Sub Activate(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub CheckDisplay(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub Close(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub CopyPluginFiles(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub HandleNotReady(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub InitializeLicense(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub Invoke(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub LoadLast(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub Prepare(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub Preselected(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub Report(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub Run(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub ShowActivation(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub ShowLicenseInfo(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub ShowLicenseMessage(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub ShowLicenseNotice(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub ShowNotReady(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub ShowPanel(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub ShowSignInWarning(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub ShowSplash(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub Unblock(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
    Friend Shared Sub taw(p As BrariRex.BrariRexPlugIn)
        p.Preview()
    End Sub
End Class

''' <summary>
''' Every method writes value to p.IsSuspended, whatever its name; SetEnabled(p, True) therefore
''' sets IsSuspended to True. No method in this class reads the flag back.
''' </summary>
Friend NotInheritable Class SingletonHolder473
    Friend Shared Sub Invoke(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetActive(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetAdvancedViewportOn(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetBakeState(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetBlocked(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetBusy(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetEnabled(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetFlag(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetLastRunWasActivate(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetOption(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetPanelState(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetState(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetTaskDialogMode(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetUp(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub UpdateMeshDisplay(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
    Friend Shared Sub tay(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsSuspended = value
    End Sub
End Class

''' <summary>
''' Every method returns c.Parent, one step up the control tree. The result is Nothing for a
''' top-level form or an unparented control, so chained calls must check before dereferencing. For a
''' TextBox on a Panel inside a Form, one call gives the Panel and a second call gives the Form.
''' </summary>
Friend NotInheritable Class SingletonHolder474
    Friend Shared Function GetButton(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function GetControl(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function GetDisplayControl(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function GetForm(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function GetHost(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function GetMainTab(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function GetMenu(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function GetPanel(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function GetResumeButton(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function GetUtilPanel(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function GetValue(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function Invoke(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function ToControl(c As Control) As Control
        Return c.Parent
    End Function
    Friend Shared Function tba(c As Control) As Control
        Return c.Parent
    End Function
End Class

''' <summary>
''' Every method assigns c.Enabled, SetVisible and SetChecked included, so none of them changes
''' Visible or a check state. In Windows Forms, a disabled container also leaves its child controls
''' unusable.
''' </summary>
Friend NotInheritable Class SingletonHolder475
    Friend Shared Sub Apply(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub Invoke(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub ResetContext(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub SetChecked(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub SetEnabled(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub SetFlag(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub SetLocked(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub SetState(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub SetStyle(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub SetValue(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub SetVisible(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub UpdateSurfaceDisplay(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
    Friend Shared Sub tbc(c As Control, value As Boolean)
        c.Enabled = value
    End Sub
End Class

''' <summary>
''' Every method returns p.CurrentDocumentSettings, the DocumentSettings read by SingletonHolder477
''' (CurrentlyEditing), SideFlagReader (BuildInsertBody) and SingletonHolder37 to 41 (morph data and
''' template keys).
''' </summary>
Friend NotInheritable Class SingletonHolder476
    Friend Shared Function [Get](p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetActiveDocumentSettings(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetAttributes(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetCadFile(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetCondition(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetDocumentSettings(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetFlagSource(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetInstance(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetItem(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetItems(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetLastObject(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetLayer(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetLayers(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetMainForm(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetMorphTarget(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetSetting(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetSettings(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function Invoke(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function Objects(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
    Friend Shared Function Resolve(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
End Class

''' <summary>
''' Every method returns s.CurrentlyEditing, whatever its name; IsEmpty, HasUnitError and
''' RearCutChanged all report that same flag.
''' </summary>
Friend NotInheritable Class SingletonHolder477
    Friend Shared Function Check(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function GetValue(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function GoToLayerStart(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function HasInvalidOrthoticCount(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function HasMissingValues(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function HasUnitError(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function Invoke(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function IsBlocked(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function IsBusy(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function IsEditing(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function IsEmpty(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function IsEndPointMissing(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function IsLocked(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function IsMissing(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function IsNullOrEmpty(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function IsStateAbsent(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function RearCutChanged(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
    Friend Shared Function tbg(s As DocumentSettings) As Boolean
        Return s.CurrentlyEditing
    End Function
End Class

''' <summary>
''' Wraps the Visual Basic MsgBox. buttons defaults to OkOnly, and the result names the button that
''' closed the box, for example MsgBoxResult.Yes after a YesNo prompt. The box is modal and blocks
''' the calling thread until the user answers.
''' </summary>
Friend NotInheritable Class SingletonHolder478
    Friend Shared Function Show(prompt As Object, Optional buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional title As Object = Nothing) As MsgBoxResult
        Return MsgBox(prompt, buttons, title)
    End Function
    Friend Shared Function ShowMessage(prompt As Object, Optional buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional title As Object = Nothing) As MsgBoxResult
        Return MsgBox(prompt, buttons, title)
    End Function
    Friend Shared Function tbi(prompt As Object, Optional buttons As MsgBoxStyle = MsgBoxStyle.OkOnly, Optional title As Object = Nothing) As MsgBoxResult
        Return MsgBox(prompt, buttons, title)
    End Function
End Class

''' <summary>
''' Every method returns p.ForefootActive as a Foot, the object that SingletonHolder01 to 05 and
''' SideFlagReader.IsSet(Foot) read or write.
''' </summary>
Friend NotInheritable Class SingletonHolder479
    Friend Shared Function FootPart(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function GetActiveFoot(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function GetFoot(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function GetModel(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function GetScaleSettings(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function GetScaleSource(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function GetSettings(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function GetTarget(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function Invoke(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
    Friend Shared Function tbk(p As BrariRex.BrariRexPlugIn) As Foot
        Return p.ForefootActive
    End Function
End Class

''' <summary>
''' Every method returns p.LicenceType as a String, whatever its name; GetExpiry and GetLanguage
''' also give the licence type.
''' </summary>
Friend NotInheritable Class SingletonHolder573
    Friend Shared Function GetCommands(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetDocumentData(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetExpiry(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetLanguage(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetLicenseType(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetLogin(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetMode(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetName(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetOptions(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetSetting(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetStatusText(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetText(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function Invoke(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
    Friend Shared Function tiq(p As BrariRex.BrariRexPlugIn) As String
        Return p.LicenceType
    End Function
End Class

''' <summary>
''' Every method calls the Visual Basic runtime's CompareString, the routine behind string = and
''' &lt; comparisons. It returns -1, 0 or 1 and treats Nothing as an empty string. With textCompare
''' True it ignores case under the current culture, so ("abc", "ABC", True) gives 0. With
''' textCompare False it compares ordinally, so ("abc", "ABC", False) gives 1, because 'a' sorts
''' after 'A'.
''' </summary>
Friend NotInheritable Class SingletonHolder574
    Friend Shared Function Compare(a As String, b As String, textCompare As Boolean) As Integer
        Return CompilerServices.Operators.CompareString(a, b, textCompare)
    End Function
    Friend Shared Function CompareStrings(a As String, b As String, textCompare As Boolean) As Integer
        Return CompilerServices.Operators.CompareString(a, b, textCompare)
    End Function
    Friend Shared Function CompareText(a As String, b As String, textCompare As Boolean) As Integer
        Return CompilerServices.Operators.CompareString(a, b, textCompare)
    End Function
    Friend Shared Function GetFlag(a As String, b As String, textCompare As Boolean) As Integer
        Return CompilerServices.Operators.CompareString(a, b, textCompare)
    End Function
    Friend Shared Function GetOption(a As String, b As String, textCompare As Boolean) As Integer
        Return CompilerServices.Operators.CompareString(a, b, textCompare)
    End Function
    Friend Shared Function Run(a As String, b As String, textCompare As Boolean) As Integer
        Return CompilerServices.Operators.CompareString(a, b, textCompare)
    End Function
    Friend Shared Function StringProperties(a As String, b As String, textCompare As Boolean) As Integer
        Return CompilerServices.Operators.CompareString(a, b, textCompare)
    End Function
    Friend Shared Function tis(a As String, b As String, textCompare As Boolean) As Integer
        Return CompilerServices.Operators.CompareString(a, b, textCompare)
    End Function
End Class
''' <summary>
''' Passes the document, cage mesh, target object ID and point array unchanged to
''' InteractiveCageModule.StartInteractiveCageEdit and returns its Boolean. The array is a reference
''' type, so any change the module makes to its elements is visible to the caller.
''' </summary>
Friend NotInheritable Class SingletonHolder454
    Friend Shared Function applyMorph(ByVal doc As Rhino.RhinoDoc, ByVal cageMesh As Rhino.Geometry.Mesh, ByVal targetId As Guid, ByVal points() As Rhino.Geometry.Point3d) As Boolean
        Return InteractiveCageModule.StartInteractiveCageEdit(doc, cageMesh, targetId, points)
    End Function
End Class
''' <summary>
''' Both methods open the menu at (x, y) in control's client coordinates, so (0, control.Height)
''' places it just below the control's bottom-left corner.
''' </summary>
Friend NotInheritable Class SingletonHolder58
    Friend Shared Sub Apply(menu As ContextMenuStrip, control As Control, x As Integer, y As Integer)
        menu.Show(control, x, y)
    End Sub
    Friend Shared Sub ShowMenu(menu As ContextMenuStrip, control As Control, x As Integer, y As Integer)
        menu.Show(control, x, y)
    End Sub
End Class

''' <summary>
''' Every method returns doc.Views, the document's view table; SingletonHolder572 redraws it, and
''' SingletonHolder533 sets its active view.
''' </summary>
Friend NotInheritable Class SingletonHolder531
    Friend Shared Function Find(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
    Friend Shared Function [Get](doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
    Friend Shared Function GetDocument(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
    Friend Shared Function GetMainDocument(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
    Friend Shared Function GetValue(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
    Friend Shared Function GetViewTable(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
    Friend Shared Function GetViews(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
    Friend Shared Function Invoke(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
    Friend Shared Function Resolve(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
    Friend Shared Function Views(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
    Friend Shared Function tfk(doc As Rhino.RhinoDoc) As Rhino.DocObjects.Tables.ViewTable
        Return doc.Views
    End Function
End Class

''' <summary>
''' Every method calls views.Redraw(), which repaints the document's views; use it after changing
''' geometry or the active view so the screen shows the change.
''' </summary>
Friend NotInheritable Class SingletonHolder572
    Friend Shared Sub Apply(views As Rhino.DocObjects.Tables.ViewTable)
        views.Redraw()
    End Sub
    Friend Shared Sub [Get](views As Rhino.DocObjects.Tables.ViewTable)
        views.Redraw()
    End Sub
    Friend Shared Sub Invoke(views As Rhino.DocObjects.Tables.ViewTable)
        views.Redraw()
    End Sub
    Friend Shared Sub Redraw(views As Rhino.DocObjects.Tables.ViewTable)
        views.Redraw()
    End Sub
    Friend Shared Sub Run(views As Rhino.DocObjects.Tables.ViewTable)
        views.Redraw()
    End Sub
    Friend Shared Sub tio(views As Rhino.DocObjects.Tables.ViewTable)
        views.Redraw()
    End Sub
End Class

''' <summary>
''' Takes the angle in radians, not degrees. Apply(Math.PI / 3) gives about 0.5, while Apply(60)
''' gives about -0.952, so degrees must first be multiplied by Math.PI / 180.
''' </summary>
Friend NotInheritable Class SingletonHolder14
    Friend Shared Function Apply(ByVal angle As Double) As Double
        Return Math.Cos(angle)
    End Function
    Friend Shared Function Cosine(ByVal angle As Double) As Double
        Return Math.Cos(angle)
    End Function
    Friend Shared Function Evaluate(ByVal angle As Double) As Double
        Return Math.Cos(angle)
    End Function
    Friend Shared Function GetSecond(ByVal angle As Double) As Double
        Return Math.Cos(angle)
    End Function
End Class
''' <summary>
''' Rounds to digits decimal places using Math.Round's default rule, which sends an exact half to
''' the even neighbour: Round(0.125, 2) gives 0.12, and Round(0.375, 2) gives 0.38. digits must lie
''' between 0 and 15, or Math.Round throws ArgumentOutOfRangeException.
''' </summary>
Friend NotInheritable Class SingletonHolder464
    Friend Shared Function Round(ByVal value As Double, ByVal digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function Compute(ByVal value As Double, ByVal digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function Invoke(ByVal value As Double, ByVal digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function RoundValue(ByVal value As Double, ByVal digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function RoundTo(ByVal value As Double, ByVal digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
End Class
''' <summary>
''' Every method takes the angle in radians: Apply(Math.PI / 6) gives about 0.5, and Apply(Math.PI /
''' 2) gives 1. Degrees must be converted first.
''' </summary>
Friend NotInheritable Class SingletonHolder520
    Friend Shared Function Apply(ByVal angle As Double) As Double
        Return Math.Sin(angle)
    End Function
    Friend Shared Function GetValue(angle As Double) As Double
        Return Math.Sin(angle)
    End Function
    Friend Shared Function Sine(ByVal angle As Double) As Double
        Return Math.Sin(angle)
    End Function
    Friend Shared Function GetFactor(ByVal angle As Double) As Double
        Return Math.Sin(angle)
    End Function
    Friend Shared Function teo(ByVal angle As Double) As Double
        Return Math.Sin(angle)
    End Function
    Friend Shared Function Evaluate(ByVal angle As Double) As Double
        Return Math.Sin(angle)
    End Function
    Friend Shared Function Convert(ByVal angle As Double) As Double
        Return Math.Sin(angle)
    End Function
    Friend Shared Function Transform(ByVal angle As Double) As Double
        Return Math.Sin(angle)
    End Function
    Friend Shared Function GetFirst(ByVal angle As Double) As Double
        Return Math.Sin(angle)
    End Function
    Friend Shared Function Compute(ByVal angle As Double) As Double
        Return Math.Sin(angle)
    End Function
End Class

''' <summary>
''' Every method returns p.BottomActive, the Bottom that ShapeParameterRestorer.Restore replaces and
''' that the three-digit holders from SingletonHolder001 to SingletonHolder452 take as input.
''' </summary>
Friend NotInheritable Class SingletonHolder535
    Friend Shared Function GetBottom(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function tfs(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function Invoke(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function GetBottomSettings(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function GetCurve(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function GetContext(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function GetModel(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function GetData(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function GetLastSettings(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function BottomPart(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function GetShapeParameters(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function Resolve(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
End Class
''' <summary>
''' Rounds to a whole number with Math.Round's default rule, which sends an exact half to the even
''' neighbour: 2.5 becomes 2, 3.5 becomes 4 and -2.5 becomes -2. SingletonHolder464 keeps decimal
''' places.
''' </summary>
Friend NotInheritable Class SingletonHolder465
    Friend Shared Function Round(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function tai(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function RoundValue(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function Evaluate(value As Double) As Double
        Return Math.Round(value)
    End Function
End Class
''' <summary>
''' All three methods call RhinoApp.Wait, which lets Rhino process pending window messages so views
''' and dialogs can repaint during long work. It does not pause for a set time.
''' </summary>
Friend NotInheritable Class SingletonHolder31
    Friend Shared Sub Initialize()
        Rhino.RhinoApp.Wait()
    End Sub
    Friend Shared Sub Run()
        Rhino.RhinoApp.Wait()
    End Sub
    Friend Shared Sub adno()
        Rhino.RhinoApp.Wait()
    End Sub
End Class
''' <summary>
''' Prompts on the Rhino command line for a number. value is ByRef: it carries in the default shown
''' to the user and, on success, carries out the number entered, so the caller should check that the
''' returned Result is Success before using it.
''' </summary>
Friend NotInheritable Class SingletonHolder459
    Friend Shared Function PromptNumber(prompt As String, acceptNothing As Boolean, ByRef value As Double) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetNumber(prompt, acceptNothing, value)
    End Function
    Friend Shared Function GetNumber(prompt As String, acceptNothing As Boolean, ByRef value As Double) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetNumber(prompt, acceptNothing, value)
    End Function
    Friend Shared Function szw(prompt As String, acceptNothing As Boolean, ByRef value As Double) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetNumber(prompt, acceptNothing, value)
    End Function
    Friend Shared Function EditNumber(prompt As String, acceptNothing As Boolean, ByRef value As Double) As Rhino.Commands.Result
        Return Rhino.Input.RhinoGet.GetNumber(prompt, acceptNothing, value)
    End Function
End Class
''' <summary>
''' Every method reads the Last's ArchLength; SingletonHolder04 and 05 read and write a separate
''' ArchLength on a Foot.
''' </summary>
Friend NotInheritable Class SingletonHolder486
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ArchLength
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.ArchLength
    End Function
    Friend Shared Function Invoke(o As Last) As Double
        Return o.ArchLength
    End Function
    Friend Shared Function GetBody(o As Last) As Double
        Return o.ArchLength
    End Function
End Class
''' <summary>
''' Every method reads the Last's InstepGirth, which SingletonHolder501 writes; SingletonHolder10
''' reads InstepGirthMult separately.
''' </summary>
Friend NotInheritable Class SingletonHolder500
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepGirth
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirth
    End Function
    Friend Shared Function Invoke(o As Last) As Double
        Return o.InstepGirth
    End Function
    Friend Shared Function GetScale(o As Last) As Double
        Return o.InstepGirth
    End Function
    Friend Shared Function GetLength(o As Last) As Double
        Return o.InstepGirth
    End Function
End Class
''' <summary>
''' Every method reads the Last's BallGirth, which SingletonHolder503 writes; SingletonHolder01
''' writes a BallGirth on a Foot, which is a different object.
''' </summary>
Friend NotInheritable Class SingletonHolder502
    Friend Shared Function GetValue(o As Last) As Double
        Return o.BallGirth
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.BallGirth
    End Function
    Friend Shared Function Invoke(o As Last) As Double
        Return o.BallGirth
    End Function
    Friend Shared Function GetBodyX(o As Last) As Double
        Return o.BallGirth
    End Function
End Class
''' <summary>
''' Every reader here returns the same Last.BallWidth, GetWallWidth included; SingletonHolder521
''' writes it, and SingletonHolder522 writes BallWidthPerp separately.
''' </summary>
Friend NotInheritable Class SingletonHolder518
    ' The ball width: Insert.DesignCurves splits a line of this length medial/lateral across the ball, and
    ' MainForm.BuildState/.RunBrariRexBuild relate it to the perpendicular ball width through the ball angle's sine.
    Friend Shared Function GetValue(o As Last) As Double
        Return o.BallWidth
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.BallWidth
    End Function
    Friend Shared Function Invoke(o As Last) As Double
        Return o.BallWidth
    End Function
    Friend Shared Function GetBodyY(o As Last) As Double
        Return o.BallWidth
    End Function
    Friend Shared Function GetWallWidth(o As Last) As Double
        Return o.BallWidth
    End Function
End Class
''' <summary>
''' Every method assigns doc to p.Doc and does nothing else, whatever its name; Export and
''' ClearTempLayers only attach the document.
''' </summary>
Friend NotInheritable Class SingletonHolder529
    Friend Shared Sub AddInformationIntoRhinoDoc(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Shared Sub SetDocument(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Shared Sub Export(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Shared Sub Run(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Shared Sub Prepare(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Shared Sub Apply(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Shared Sub ClearTempLayers(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Shared Sub AttachDocument(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Shared Sub tfg(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Shared Sub Attach(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
    Friend Shared Sub CreateM2D(p As BrariRex.BrariRexPlugIn, doc As Rhino.RhinoDoc)
        p.Doc = doc
    End Sub
End Class
''' <summary>
''' Every method calls p.PopulatePerspectiveView(), Reset and RemoveSingleBoard included;
''' SingletonHolder532 reads p.PerspectiveView.
''' </summary>
Friend NotInheritable Class SingletonHolder530
    Friend Shared Sub GetLastSetProperties(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Shared Sub Initialize(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Shared Sub LoadSettings(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Shared Sub Finish(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Shared Sub Run(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Shared Sub Refresh(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Shared Sub Prepare(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Shared Sub LoadSavedData(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Shared Sub tfi(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Shared Sub RemoveSingleBoard(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
    Friend Shared Sub Reset(p As BrariRex.BrariRexPlugIn)
        p.PopulatePerspectiveView()
    End Sub
End Class
''' <summary>
''' Every method returns p.PerspectiveView; passing it to SingletonHolder533 with the document's
''' view table makes it the active view.
''' </summary>
Friend NotInheritable Class SingletonHolder532
    Friend Shared Function GetView(p As BrariRex.BrariRexPlugIn) As Rhino.Display.RhinoView
        Return p.PerspectiveView
    End Function
    Friend Shared Function GetConduit(p As BrariRex.BrariRexPlugIn) As Rhino.Display.RhinoView
        Return p.PerspectiveView
    End Function
    Friend Shared Function GetValue(p As BrariRex.BrariRexPlugIn) As Rhino.Display.RhinoView
        Return p.PerspectiveView
    End Function
    Friend Shared Function Resolve(p As BrariRex.BrariRexPlugIn) As Rhino.Display.RhinoView
        Return p.PerspectiveView
    End Function
    Friend Shared Function tfm(p As BrariRex.BrariRexPlugIn) As Rhino.Display.RhinoView
        Return p.PerspectiveView
    End Function
    Friend Shared Function GetSettings(p As BrariRex.BrariRexPlugIn) As Rhino.Display.RhinoView
        Return p.PerspectiveView
    End Function
    Friend Shared Function GetMainPanel(p As BrariRex.BrariRexPlugIn) As Rhino.Display.RhinoView
        Return p.PerspectiveView
    End Function
    Friend Shared Function GetTarget(p As BrariRex.BrariRexPlugIn) As Rhino.Display.RhinoView
        Return p.PerspectiveView
    End Function
End Class
''' <summary>
''' Every method sets views.ActiveView to view, CloseTextEditPanel and AttachConduit included;
''' follow with SingletonHolder572 to redraw.
''' </summary>
Friend NotInheritable Class SingletonHolder533
    Friend Shared Sub SetActiveView(views As Rhino.DocObjects.Tables.ViewTable, view As Rhino.Display.RhinoView)
        views.ActiveView = view
    End Sub
    Friend Shared Sub AttachConduit(views As Rhino.DocObjects.Tables.ViewTable, view As Rhino.Display.RhinoView)
        views.ActiveView = view
    End Sub
    Friend Shared Sub Apply(views As Rhino.DocObjects.Tables.ViewTable, view As Rhino.Display.RhinoView)
        views.ActiveView = view
    End Sub
    Friend Shared Sub SetView(views As Rhino.DocObjects.Tables.ViewTable, view As Rhino.Display.RhinoView)
        views.ActiveView = view
    End Sub
    Friend Shared Sub tfo(views As Rhino.DocObjects.Tables.ViewTable, view As Rhino.Display.RhinoView)
        views.ActiveView = view
    End Sub
    Friend Shared Sub CloseTextEditPanel(views As Rhino.DocObjects.Tables.ViewTable, view As Rhino.Display.RhinoView)
        views.ActiveView = view
    End Sub
End Class
''' <summary>
''' Every method writes p.IsInitialized, whatever its name; SetSuspended and SetRedraw do not touch
''' IsSuspended, which SingletonHolder473 writes.
''' </summary>
Friend NotInheritable Class SingletonHolder534
    Friend Shared Sub SetHideAlert(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub SetMode(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub SetInitialized(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub SetState(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub Apply(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub SetFlag(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub SetValue(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub SetRedraw(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub SetSuspended(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub tfq(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub SetEditMode(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
    Friend Shared Sub Updates(p As BrariRex.BrariRexPlugIn, value As Boolean)
        p.IsInitialized = value
    End Sub
End Class
''' <summary>
''' Passes exactly p(0) to p(26), the first 27 points, to Last.BuildMesh in order, so point k fills
''' BuildMesh's (k+1)-th parameter. With fewer than 27 points the indexing throws
''' IndexOutOfRangeException before BuildMesh runs, and any point after p(26) is ignored.
''' </summary>
Friend NotInheritable Class SingletonHolder453
    Friend Shared Function EulerPoly(ByVal geom As Last, ByVal ParamArray p() As Rhino.Geometry.Point3d) As Rhino.Geometry.Mesh
        Return geom.BuildMesh(p(0), p(1), p(2), p(3), p(4), p(5), p(6), p(7), p(8), p(9), p(10), p(11), p(12), p(13), p(14), p(15), p(16), p(17), p(18), p(19), p(20), p(21), p(22), p(23), p(24), p(25), p(26))
    End Function
End Class
''' <summary>
''' Every method returns l.Length, whatever its name; GetHalfWidth and GetFactor give the full
''' Length, not half of it or a ratio.
''' </summary>
Friend NotInheritable Class SingletonHolder468
    Friend Shared Function Read(l As Last) As Double
        Return l.Length
    End Function
    Friend Shared Function Invoke(l As Last) As Double
        Return l.Length
    End Function
    Friend Shared Function GetScale(l As Last) As Double
        Return l.Length
    End Function
    Friend Shared Function GetValue(l As Last) As Double
        Return l.Length
    End Function
    Friend Shared Function GetBodyUpdate(o As Last) As Double
        Return o.Length
    End Function
    Friend Shared Function GetSize(l As Last) As Double
        Return l.Length
    End Function
    Friend Shared Function GetLength(l As Last) As Double
        Return l.Length
    End Function
    Friend Shared Function GetLastSVSN(l As Last) As Double
        Return l.Length
    End Function
    Friend Shared Function GetHalfWidth(l As Last) As Double
        Return l.Length
    End Function
    Friend Shared Function GetFactor(l As Last) As Double
        Return l.Length
    End Function
    Friend Shared Function Scale(l As Last) As Double
        Return l.Length
    End Function
End Class
Friend NotInheritable Class SingletonHolder492
    ' The two parts of the heel gap that ExportMeasurementEquations totals into HeelGapTotal.
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.SockThickness
    End Function
End Class
Friend NotInheritable Class SingletonHolder494
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.TotalMaterialThicknessOnHeelSides
    End Function
End Class
''' <summary>
''' SingletonHolder536 to 570 cover Insert segments 2 to 6, with seven holders per segment in this
''' order: read LengthB, read LengthA, write Offset, read AngleB, write AngleB, read AngleA, write
''' AngleA. Segment n's holder at position k (from 0) is therefore 536 + 7 × (n − 2) + k. For
''' example, segment 4's AngleA writer is 536 + 14 + 6 = 556.
''' </summary>
Friend NotInheritable Class SingletonHolder536
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment2LengthB
    End Function
End Class
Friend NotInheritable Class SingletonHolder537
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment2LengthA
    End Function
End Class
''' <summary>
''' Writes segment 2's Offset; no holder in this range reads an Offset back.
''' </summary>
Friend NotInheritable Class SingletonHolder538
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment2Offset = value
    End Sub
End Class
''' <summary>
''' Reads the AngleB that SingletonHolder540 writes.
''' </summary>
Friend NotInheritable Class SingletonHolder539
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment2AngleB
    End Function
End Class
Friend NotInheritable Class SingletonHolder540
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment2AngleB = value
    End Sub
End Class
''' <summary>
''' Reads the AngleA that SingletonHolder542 writes.
''' </summary>
Friend NotInheritable Class SingletonHolder541
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment2AngleA
    End Function
End Class
Friend NotInheritable Class SingletonHolder542
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment2AngleA = value
    End Sub
End Class
''' <summary>
''' Segment 3 starts here with the same seven-holder layout, 543 to 549.
''' </summary>
Friend NotInheritable Class SingletonHolder543
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment3LengthB
    End Function
End Class
Friend NotInheritable Class SingletonHolder544
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment3LengthA
    End Function
End Class
Friend NotInheritable Class SingletonHolder545
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment3Offset = value
    End Sub
End Class
''' <summary>
''' Reads the AngleB that SingletonHolder547 writes; 548 and 549 do the same for AngleA.
''' </summary>
Friend NotInheritable Class SingletonHolder546
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment3AngleB
    End Function
End Class
Friend NotInheritable Class SingletonHolder547
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment3AngleB = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder548
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment3AngleA
    End Function
End Class
Friend NotInheritable Class SingletonHolder549
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment3AngleA = value
    End Sub
End Class
''' <summary>
''' Segment 4 starts here, holders 550 to 556.
''' </summary>
Friend NotInheritable Class SingletonHolder550
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment4LengthB
    End Function
End Class
Friend NotInheritable Class SingletonHolder551
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment4LengthA
    End Function
End Class
Friend NotInheritable Class SingletonHolder552
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment4Offset = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder553
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment4AngleB
    End Function
End Class
Friend NotInheritable Class SingletonHolder554
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment4AngleB = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder555
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment4AngleA
    End Function
End Class
Friend NotInheritable Class SingletonHolder556
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment4AngleA = value
    End Sub
End Class
''' <summary>
''' Segment 5 starts here, holders 557 to 563.
''' </summary>
Friend NotInheritable Class SingletonHolder557
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment5LengthB
    End Function
End Class
Friend NotInheritable Class SingletonHolder558
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment5LengthA
    End Function
End Class
Friend NotInheritable Class SingletonHolder559
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment5Offset = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder560
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment5AngleB
    End Function
End Class
Friend NotInheritable Class SingletonHolder561
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment5AngleB = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder562
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment5AngleA
    End Function
End Class
Friend NotInheritable Class SingletonHolder563
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment5AngleA = value
    End Sub
End Class
''' <summary>
''' Segment 6 starts here, holders 564 to 570, the last of the segment holders.
''' </summary>
Friend NotInheritable Class SingletonHolder564
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment6LengthB
    End Function
End Class
Friend NotInheritable Class SingletonHolder565
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment6LengthA
    End Function
End Class
Friend NotInheritable Class SingletonHolder566
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment6Offset = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder567
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment6AngleB
    End Function
End Class
Friend NotInheritable Class SingletonHolder568
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment6AngleB = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder569
    Friend Shared Function Read(o As Insert) As Double
        Return o.Segment6AngleA
    End Function
End Class
Friend NotInheritable Class SingletonHolder570
    Friend Shared Sub Write(o As Insert, value As Double)
        o.Segment6AngleA = value
    End Sub
End Class
''' <summary>
''' Reads the Insert's InsertHeight, another Insert value like the segment holders above.
''' </summary>
Friend NotInheritable Class SingletonHolder470
    Friend Shared Function Read(o As Insert) As Double
        Return o.InsertHeight
    End Function
End Class
''' <summary>
''' SingletonHolder01, 02 and 03 write BallGirth, BallWidth and AverageMalleolusHeight on a Foot.
''' The Last has its own BallGirth and BallWidth, written by SingletonHolder503 and 521, and these
''' holders leave the Last unchanged.
''' </summary>
Friend NotInheritable Class SingletonHolder01
    Friend Shared Sub SetValue(foot As Foot, value As Double)
        foot.BallGirth = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder02
    Friend Shared Sub SetValue(foot As Foot, value As Double)
        foot.BallWidth = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder03
    Friend Shared Sub SetValue(foot As Foot, value As Double)
        foot.AverageMalleolusHeight = value
    End Sub
End Class
''' <summary>
''' SingletonHolder002 to 005 run Bottom's BuildDrawingGeometry, CreateBottomDimensions,
''' BuildPrimaryGeometry and BuildSecondaryGeometry, each passing its Boolean back.
''' SingletonHolder219 to 222 call the same four under the name Run.
''' </summary>
Friend NotInheritable Class SingletonHolder002
    Friend Shared Function bafr(b As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return b.BuildDrawingGeometry(doc)
    End Function
End Class
Friend NotInheritable Class SingletonHolder003
    Friend Shared Function baft(b As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return b.CreateBottomDimensions(doc)
    End Function
End Class
Friend NotInheritable Class SingletonHolder004
    Friend Shared Function bafv(b As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return b.BuildPrimaryGeometry(doc)
    End Function
End Class
Friend NotInheritable Class SingletonHolder005
    Friend Shared Function bafx(b As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return b.BuildSecondaryGeometry(doc)
    End Function
End Class
''' <summary>
''' Bottom dimensions follow one layout: a setter stores the annotation object, a getter returns it
''' under up to three names, and separate holders store and read its document object Guid. For
''' DHeelBottomLengthForHeelBottom these are SingletonHolder006, 007, 326 and 223, and setting the
''' dimension leaves its Guid property as it was.
''' </summary>
Friend NotInheritable Class SingletonHolder006
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelBottomLengthForHeelBottom = value
    End Sub
End Class
''' <summary>
''' GetValue, bagb and GetDimension return the same object; Nothing comes back if no dimension has
''' been stored.
''' </summary>
Friend NotInheritable Class SingletonHolder007
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomLengthForHeelBottom
    End Function
    Friend Shared Function bagb(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomLengthForHeelBottom
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomLengthForHeelBottom
    End Function
End Class
''' <summary>
''' Reads HeelBottomEndCurve, a plain NurbsCurve rather than a dimension; it has no setter or ID
''' holder in this class group.
''' </summary>
Friend NotInheritable Class SingletonHolder008
    Friend Shared Function bagd(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.HeelBottomEndCurve
    End Function
End Class
''' <summary>
''' Stores DHeelBottomForwardOffsetForHeelBottom; SingletonHolder010 reads it, and 327 and 224 store
''' and read its Guid.
''' </summary>
Friend NotInheritable Class SingletonHolder009
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelBottomForwardOffsetForHeelBottom = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder010
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomForwardOffsetForHeelBottom
    End Function
    Friend Shared Function bagh(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomForwardOffsetForHeelBottom
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomForwardOffsetForHeelBottom
    End Function
End Class
''' <summary>
''' Stores DSquareBottomMedialCornerX; it is read by 012, with its Guid kept by 333 and read by 230.
''' </summary>
Friend NotInheritable Class SingletonHolder011
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSquareBottomMedialCornerX = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder012
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomMedialCornerX
    End Function
    Friend Shared Function bagl(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomMedialCornerX
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomMedialCornerX
    End Function
End Class
''' <summary>
''' Stores DSquareBottomMedialCornerY; it is read by 014, with its Guid kept by 334 and read by 231.
''' </summary>
Friend NotInheritable Class SingletonHolder013
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSquareBottomMedialCornerY = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder014
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomMedialCornerY
    End Function
    Friend Shared Function bagp(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomMedialCornerY
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomMedialCornerY
    End Function
End Class
''' <summary>
''' Stores DSquareBottomLateralCornerX; it is read by 016, with its Guid kept by 335 and read by
''' 232.
''' </summary>
Friend NotInheritable Class SingletonHolder015
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSquareBottomLateralCornerX = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder016
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomLateralCornerX
    End Function
    Friend Shared Function bagt(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomLateralCornerX
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomLateralCornerX
    End Function
End Class
''' <summary>
''' Stores DSquareBottomLateralCornerY; it is read by 018, with its Guid kept by 336 and read by
''' 233.
''' </summary>
Friend NotInheritable Class SingletonHolder017
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSquareBottomLateralCornerY = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder018
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomLateralCornerY
    End Function
    Friend Shared Function bagx(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomLateralCornerY
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSquareBottomLateralCornerY
    End Function
End Class
''' <summary>
''' Stores DScalpEndPointFromBallX; it is read by 020, with its Guid kept by 337 and read by 234.
''' The Z counterpart is SingletonHolder167.
''' </summary>
Friend NotInheritable Class SingletonHolder019
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DScalpEndPointFromBallX = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder020
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpEndPointFromBallX
    End Function
    Friend Shared Function bahb(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpEndPointFromBallX
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpEndPointFromBallX
    End Function
End Class
''' <summary>
''' Stores DHeelBottomWidthForHeelBottom; it is read by 022, with its Guid kept by 328 and read by
''' 225. SingletonHolder171 holds the separate quadrant width.
''' </summary>
Friend NotInheritable Class SingletonHolder021
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelBottomWidthForHeelBottom = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder022
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomWidthForHeelBottom
    End Function
    Friend Shared Function bahf(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomWidthForHeelBottom
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomWidthForHeelBottom
    End Function
End Class
''' <summary>
''' SingletonHolder023 to 030 store and read the support-border vectors to the midpoint (medial X,
''' medial Y, lateral X, lateral Y), and their Guids are kept by 329 to 332 and read by 226 to 229.
''' </summary>
Friend NotInheritable Class SingletonHolder023
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSupportBottomBorderXYMedialVectorToMidPointX = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder024
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialVectorToMidPointX
    End Function
    Friend Shared Function bahj(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialVectorToMidPointX
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialVectorToMidPointX
    End Function
End Class
Friend NotInheritable Class SingletonHolder025
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSupportBottomBorderXYMedialVectorToMidPointY = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder026
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialVectorToMidPointY
    End Function
    Friend Shared Function bahn(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialVectorToMidPointY
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialVectorToMidPointY
    End Function
End Class
Friend NotInheritable Class SingletonHolder027
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSupportBottomBorderXYLateralVectorToMidPointX = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder028
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralVectorToMidPointX
    End Function
    Friend Shared Function bahr(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralVectorToMidPointX
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralVectorToMidPointX
    End Function
End Class
Friend NotInheritable Class SingletonHolder029
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSupportBottomBorderXYLateralVectorToMidPointY = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder030
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralVectorToMidPointY
    End Function
    Friend Shared Function bahv(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralVectorToMidPointY
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralVectorToMidPointY
    End Function
End Class
''' <summary>
''' Stores DPosteriorMedialBorderCPp; it is read by 032, with its Guid kept by 338 and read by 235.
''' </summary>
Friend NotInheritable Class SingletonHolder031
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DPosteriorMedialBorderCPp = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder032
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorMedialBorderCPp
    End Function
    Friend Shared Function bahz(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorMedialBorderCPp
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorMedialBorderCPp
    End Function
End Class
''' <summary>
''' Stores DPosteriorMedialBorderCPa; it is read by 034, with its Guid kept by 339 and read by 236.
''' </summary>
Friend NotInheritable Class SingletonHolder033
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DPosteriorMedialBorderCPa = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder034
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorMedialBorderCPa
    End Function
    Friend Shared Function baid(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorMedialBorderCPa
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorMedialBorderCPa
    End Function
End Class
''' <summary>
''' SingletonHolder035, 036 and 037 store curves 1, 2 and 3 of the posterior medial border, and
''' SingletonHolder340 to 342 read them in the same order. These curves have no Guid holders, unlike
''' the CPp and CPa dimensions.
''' </summary>
Friend NotInheritable Class SingletonHolder035
    Friend Shared Sub baif(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorMedialBorder1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder036
    Friend Shared Sub baih(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorMedialBorder2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder037
    Friend Shared Sub baij(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorMedialBorder3 = value
    End Sub
End Class
''' <summary>
''' Stores DPosteriorLateralBorderCPp; it is read by 039, with its Guid kept by 343 and read by 237.
''' </summary>
Friend NotInheritable Class SingletonHolder038
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DPosteriorLateralBorderCPp = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder039
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorLateralBorderCPp
    End Function
    Friend Shared Function bain(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorLateralBorderCPp
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorLateralBorderCPp
    End Function
End Class
''' <summary>
''' Stores DPosteriorLateralBorderCPa; it is read by 041, with its Guid kept by 344 and read by 238.
''' </summary>
Friend NotInheritable Class SingletonHolder040
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DPosteriorLateralBorderCPa = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder041
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorLateralBorderCPa
    End Function
    Friend Shared Function bair(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorLateralBorderCPa
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorLateralBorderCPa
    End Function
End Class
''' <summary>
''' SingletonHolder042 to 044 store lateral border curves 1 to 3, which SingletonHolder345 to 347
''' read back.
''' </summary>
Friend NotInheritable Class SingletonHolder042
    Friend Shared Sub bait(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorLateralBorder1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder043
    Friend Shared Sub baiv(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorLateralBorder2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder044
    Friend Shared Sub baix(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorLateralBorder3 = value
    End Sub
End Class
''' <summary>
''' Stores DSupportBottomBorderXYMedialPosteriorCPp; it is read by 046, with its Guid kept by 348
''' and read by 239.
''' </summary>
Friend NotInheritable Class SingletonHolder045
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSupportBottomBorderXYMedialPosteriorCPp = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder046
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialPosteriorCPp
    End Function
    Friend Shared Function bajb(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialPosteriorCPp
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialPosteriorCPp
    End Function
End Class
''' <summary>
''' Stores the medial posterior CPa dimension; it is read by 048, with its Guid kept by 349 and read
''' by 240.
''' </summary>
Friend NotInheritable Class SingletonHolder047
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSupportBottomBorderXYMedialPosteriorCPa = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder048
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialPosteriorCPa
    End Function
    Friend Shared Function bajf(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialPosteriorCPa
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYMedialPosteriorCPa
    End Function
End Class
''' <summary>
''' SingletonHolder049 to 051 store medial posterior curves 1 to 3, which SingletonHolder350 to 352
''' read back.
''' </summary>
Friend NotInheritable Class SingletonHolder049
    Friend Shared Sub bajh(b As Bottom, value As Rhino.Geometry.Curve)
        b.DSupportBottomBorderXYMedialPosterior1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder050
    Friend Shared Sub bajj(b As Bottom, value As Rhino.Geometry.Curve)
        b.DSupportBottomBorderXYMedialPosterior2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder051
    Friend Shared Sub bajl(b As Bottom, value As Rhino.Geometry.Curve)
        b.DSupportBottomBorderXYMedialPosterior3 = value
    End Sub
End Class
''' <summary>
''' Stores the lateral posterior CPp dimension; it is read by 053, with its Guid kept by 353 and
''' read by 241.
''' </summary>
Friend NotInheritable Class SingletonHolder052
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSupportBottomBorderXYLateralPosteriorCPp = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder053
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralPosteriorCPp
    End Function
    Friend Shared Function bajp(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralPosteriorCPp
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralPosteriorCPp
    End Function
End Class
''' <summary>
''' Stores the lateral posterior CPa dimension; it is read by 055, with its Guid kept by 354 and
''' read by 242.
''' </summary>
Friend NotInheritable Class SingletonHolder054
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DSupportBottomBorderXYLateralPosteriorCPa = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder055
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralPosteriorCPa
    End Function
    Friend Shared Function bajt(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralPosteriorCPa
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DSupportBottomBorderXYLateralPosteriorCPa
    End Function
End Class
''' <summary>
''' SingletonHolder056 to 058 store lateral posterior curves 1 to 3, which SingletonHolder355 to 357
''' read back.
''' </summary>
Friend NotInheritable Class SingletonHolder056
    Friend Shared Sub bajv(b As Bottom, value As Rhino.Geometry.Curve)
        b.DSupportBottomBorderXYLateralPosterior1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder057
    Friend Shared Sub bajx(b As Bottom, value As Rhino.Geometry.Curve)
        b.DSupportBottomBorderXYLateralPosterior2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder058
    Friend Shared Sub bajz(b As Bottom, value As Rhino.Geometry.Curve)
        b.DSupportBottomBorderXYLateralPosterior3 = value
    End Sub
End Class
''' <summary>
''' Corner fillets are RadialDimension objects, not LinearDimension. The medial one is set here and
''' read by 060, with its Guid kept by 361 and read by 246.
''' </summary>
Friend NotInheritable Class SingletonHolder059
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DSquareBottomMedialCornerFillet = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder060
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSquareBottomMedialCornerFillet
    End Function
    Friend Shared Function bakd(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSquareBottomMedialCornerFillet
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSquareBottomMedialCornerFillet
    End Function
End Class
''' <summary>
''' Stores the lateral corner fillet; it is read by 062, with its Guid kept by 362 and read by 247.
''' </summary>
Friend NotInheritable Class SingletonHolder061
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DSquareBottomLateralCornerFillet = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder062
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSquareBottomLateralCornerFillet
    End Function
    Friend Shared Function bakh(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSquareBottomLateralCornerFillet
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSquareBottomLateralCornerFillet
    End Function
End Class
''' <summary>
''' The three support-toe angles are also held as RadialDimension. Lateral is set here and read by
''' 064, with its Guid kept by 358 and read by 245.
''' </summary>
Friend NotInheritable Class SingletonHolder063
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DSupportToeLateralAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder064
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSupportToeLateralAngle
    End Function
    Friend Shared Function bakl(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSupportToeLateralAngle
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSupportToeLateralAngle
    End Function
End Class
''' <summary>
''' Stores the anterior toe angle; it is read by 066, with its Guid kept by 359 and read by 244.
''' </summary>
Friend NotInheritable Class SingletonHolder065
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DSupportToeAnteriorAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder066
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSupportToeAnteriorAngle
    End Function
    Friend Shared Function bakp(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSupportToeAnteriorAngle
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSupportToeAnteriorAngle
    End Function
End Class
''' <summary>
''' Stores the medial toe angle; it is read by 068, with its Guid kept by 360 and read by 243.
''' </summary>
Friend NotInheritable Class SingletonHolder067
    Friend Shared Sub SetDimension(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DSupportToeMedialAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder068
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSupportToeMedialAngle
    End Function
    Friend Shared Function bakt(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSupportToeMedialAngle
    End Function
    Friend Shared Function GetDimension(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DSupportToeMedialAngle
    End Function
End Class
''' <summary>
''' The droop dimensions at heel, ball and toe (069 to 074) are RadialDimension objects read through
''' Fetch or GetValue, and their Guids are kept by 416 to 418. SingletonHolder30 writes the plain
''' DroopAtHeel Double, which is a separate property.
''' </summary>
Friend NotInheritable Class SingletonHolder069
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DDroopAtHeel = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder070
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DDroopAtHeel
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DDroopAtHeel
    End Function
End Class
Friend NotInheritable Class SingletonHolder071
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DDroopAtBall = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder072
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DDroopAtBall
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DDroopAtBall
    End Function
End Class
Friend NotInheritable Class SingletonHolder073
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DDroopAtToe = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder074
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DDroopAtToe
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DDroopAtToe
    End Function
End Class
''' <summary>
''' Fetch and GetValue both return the Bottom's FrontProfile curve.
''' </summary>
Friend NotInheritable Class SingletonHolder075
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.FrontProfile
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.FrontProfile
    End Function
End Class
''' <summary>
''' Stores DHeelGapTotal, which SingletonHolder077 reads; no Guid holder exists for this dimension
''' in this class group.
''' </summary>
Friend NotInheritable Class SingletonHolder076
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelGapTotal = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder077
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelGapTotal
    End Function
End Class
''' <summary>
''' Stores DTopPieceThickness, read by 079, with its Guid kept by 363. SingletonHolder24 writes the
''' separate TopPieceThickness Double.
''' </summary>
Friend NotInheritable Class SingletonHolder078
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DTopPieceThickness = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder079
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DTopPieceThickness
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DTopPieceThickness
    End Function
End Class
''' <summary>
''' Stores DHeelTopLength, read by 081, with its Guid kept by 364. SingletonHolder21 writes the
''' plain HeelTopLength Double.
''' </summary>
Friend NotInheritable Class SingletonHolder080
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelTopLength = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder081
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelTopLength
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelTopLength
    End Function
End Class
''' <summary>
''' Stores the body thickness under the ball, read by 083, with its Guid kept by 365;
''' SingletonHolder084 and 085 do the same under the toe, with its Guid kept by 366.
''' </summary>
Friend NotInheritable Class SingletonHolder082
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DBottomBodyThicknessUnderBall = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder083
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DBottomBodyThicknessUnderBall
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DBottomBodyThicknessUnderBall
    End Function
End Class
Friend NotInheritable Class SingletonHolder084
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DBottomBodyThicknessUnderToe = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder085
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DBottomBodyThicknessUnderToe
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DBottomBodyThicknessUnderToe
    End Function
End Class
''' <summary>
''' Stores the forward offset used for the heel profile, read by 087, with its Guid kept by 367.
''' SingletonHolder009 holds the heel-bottom version.
''' </summary>
Friend NotInheritable Class SingletonHolder086
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelBottomForwardOffsetForHeelProfile = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder087
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomForwardOffsetForHeelProfile
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomForwardOffsetForHeelProfile
    End Function
End Class
''' <summary>
''' Heel front profile, inferior part: 088 and 090 store the CPi and CPs dimensions (read by 089 and
''' 091, Guids kept by 372 and 373), and 092 to 094 store curves 1 to 3 (read by 374 to 376).
''' </summary>
Friend NotInheritable Class SingletonHolder088
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelFrontProfileInferiorCPi = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder089
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelFrontProfileInferiorCPi
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelFrontProfileInferiorCPi
    End Function
End Class
Friend NotInheritable Class SingletonHolder090
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelFrontProfileInferiorCPs = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder091
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelFrontProfileInferiorCPs
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelFrontProfileInferiorCPs
    End Function
End Class
Friend NotInheritable Class SingletonHolder092
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DHeelFrontProfileInferior1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder093
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DHeelFrontProfileInferior2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder094
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DHeelFrontProfileInferior3 = value
    End Sub
End Class
''' <summary>
''' Superior part: 095 and 097 store CPi and CPs (read by 096 and 098, Guids kept by 377 and 378).
''' Curves 1, 2 and 3 are stored by 099, 1002 and 101 and read by 379 to 381.
''' </summary>
Friend NotInheritable Class SingletonHolder095
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelFrontProfileSuperiorCPi = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder096
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelFrontProfileSuperiorCPi
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelFrontProfileSuperiorCPi
    End Function
End Class
Friend NotInheritable Class SingletonHolder097
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelFrontProfileSuperiorCPs = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder098
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelFrontProfileSuperiorCPs
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelFrontProfileSuperiorCPs
    End Function
End Class
Friend NotInheritable Class SingletonHolder099
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DHeelFrontProfileSuperior1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder101
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DHeelFrontProfileSuperior3 = value
    End Sub
End Class
''' <summary>
''' Posterior curve, inferior part: 102 and 104 store CPi and CPs (read by 103 and 105, Guids kept
''' by 382 and 383), and 106 to 108 store curves 1 to 3 (read by 384 to 386).
''' </summary>
Friend NotInheritable Class SingletonHolder102
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DPosteriorCurveInferiorCPi = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder103
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorCurveInferiorCPi
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorCurveInferiorCPi
    End Function
End Class
Friend NotInheritable Class SingletonHolder104
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DPosteriorCurveInferiorCPs = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder105
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorCurveInferiorCPs
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorCurveInferiorCPs
    End Function
End Class
Friend NotInheritable Class SingletonHolder106
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorCurveInferior1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder107
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorCurveInferior2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder108
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorCurveInferior3 = value
    End Sub
End Class
''' <summary>
''' Posterior curve, superior part: 109 and 111 store CPi and CPs (read by 110 and 112, Guids kept
''' by 387 and 388), and 113 to 115 store curves 1 to 3 (read by 389 to 391).
''' </summary>
Friend NotInheritable Class SingletonHolder109
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DPosteriorCurveSuperiorCPi = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder110
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorCurveSuperiorCPi
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorCurveSuperiorCPi
    End Function
End Class
Friend NotInheritable Class SingletonHolder111
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DPosteriorCurveSuperiorCPs = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder112
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorCurveSuperiorCPs
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorCurveSuperiorCPs
    End Function
End Class
Friend NotInheritable Class SingletonHolder113
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorCurveSuperior1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder114
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorCurveSuperior2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder115
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DPosteriorCurveSuperior3 = value
    End Sub
End Class
''' <summary>
''' Heel front profile angles are AngularDimension objects: AngleToInflectionPoint (116/117, Guid
''' kept by 404), InferiorStartAngle (118/119, Guid 402), InflectionAngle (120/121, Guid 403) and
''' SuperiorEndAngle (122/123, Guid 405).
''' </summary>
Friend NotInheritable Class SingletonHolder116
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DHeelFrontProfileAngleToInflectionPoint = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder117
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DHeelFrontProfileAngleToInflectionPoint
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DHeelFrontProfileAngleToInflectionPoint
    End Function
End Class
Friend NotInheritable Class SingletonHolder118
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DHeelFrontProfileInferiorStartAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder119
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DHeelFrontProfileInferiorStartAngle
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DHeelFrontProfileInferiorStartAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder120
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DHeelFrontProfileInflectionAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder121
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DHeelFrontProfileInflectionAngle
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DHeelFrontProfileInflectionAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder122
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DHeelFrontProfileSuperiorEndAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder123
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DHeelFrontProfileSuperiorEndAngle
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DHeelFrontProfileSuperiorEndAngle
    End Function
End Class
''' <summary>
''' Posterior curve angles: InferiorStartAngle (124/125, Guid kept by 406), InflectionAngle
''' (126/127, Guid 407), SuperiorEndAngle (128/129, Guid 408) and AngleToInflectionPoint (130/131,
''' Guid 409).
''' </summary>
Friend NotInheritable Class SingletonHolder124
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DPosteriorCurveInferiorStartAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder125
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DPosteriorCurveInferiorStartAngle
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DPosteriorCurveInferiorStartAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder126
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DPosteriorCurveInflectionAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder127
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DPosteriorCurveInflectionAngle
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DPosteriorCurveInflectionAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder128
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DPosteriorCurveSuperiorEndAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder129
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DPosteriorCurveSuperiorEndAngle
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DPosteriorCurveSuperiorEndAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder130
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DPosteriorCurveAngleToInflectionPoint = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder131
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DPosteriorCurveAngleToInflectionPoint
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DPosteriorCurveAngleToInflectionPoint
    End Function
End Class
''' <summary>
''' Stores the heel-bottom length used for the heel profile, read by 133, with its Guid kept by 368;
''' SingletonHolder006 holds the heel-bottom version.
''' </summary>
Friend NotInheritable Class SingletonHolder132
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelBottomLengthForHeelProfile = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder133
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomLengthForHeelProfile
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomLengthForHeelProfile
    End Function
End Class
''' <summary>
''' Stores the front profile's radius to the inflection point, read by 135, with its Guid kept by
''' 369. The posterior curve's radius sits in 155 and 156.
''' </summary>
Friend NotInheritable Class SingletonHolder134
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelFrontProfileRadiusToInflectionPoint = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder135
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelFrontProfileRadiusToInflectionPoint
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelFrontProfileRadiusToInflectionPoint
    End Function
End Class
''' <summary>
''' Scalp p side: 136 and 138 store the CPp and CPa dimensions (read by 137 and 139, Guids kept by
''' 392 and 393), and 140 to 142 store curves 1 to 3 (read by 394 to 396).
''' </summary>
Friend NotInheritable Class SingletonHolder136
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DScalppCPp = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder137
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalppCPp
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalppCPp
    End Function
End Class
Friend NotInheritable Class SingletonHolder138
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DScalppCPa = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder139
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalppCPa
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalppCPa
    End Function
End Class
Friend NotInheritable Class SingletonHolder140
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DScalpp1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder141
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DScalpp2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder142
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DScalpp3 = value
    End Sub
End Class
''' <summary>
''' Scalp a side: 143 and 145 store CPp and CPa (read by 144 and 146, Guids kept by 397 and 398),
''' and 147 to 149 store curves 1 to 3 (read by 399 to 401).
''' </summary>
Friend NotInheritable Class SingletonHolder143
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DScalpaCPp = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder144
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpaCPp
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpaCPp
    End Function
End Class
Friend NotInheritable Class SingletonHolder145
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DScalpaCPa = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder146
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpaCPa
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpaCPa
    End Function
End Class
Friend NotInheritable Class SingletonHolder147
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DScalpa1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder148
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DScalpa2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder149
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DScalpa3 = value
    End Sub
End Class
''' <summary>
''' Stores DScalpStartAngle, read by 151, with its Guid kept by 410; the end angle uses 159, 160 and
''' 411.
''' </summary>
Friend NotInheritable Class SingletonHolder150
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DScalpStartAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder151
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DScalpStartAngle
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DScalpStartAngle
    End Function
End Class
''' <summary>
''' Stores the wedge cut dimension, a RadialDimension read by 153, with its Guid kept by 413.
''' </summary>
Friend NotInheritable Class SingletonHolder152
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DWedgeCutBehindBallLine = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder153
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DWedgeCutBehindBallLine
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DWedgeCutBehindBallLine
    End Function
End Class
''' <summary>
''' Reads the Bottom's PosteriorCurveArc curve.
''' </summary>
Friend NotInheritable Class SingletonHolder154
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.PosteriorCurveArc
    End Function
End Class
''' <summary>
''' Stores the posterior curve's radius to the inflection point, which 156 reads; it has no Guid
''' holder.
''' </summary>
Friend NotInheritable Class SingletonHolder155
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DPosteriorCurveRadiusToInflectionPoint = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder156
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DPosteriorCurveRadiusToInflectionPoint
    End Function
End Class
''' <summary>
''' Stores DScalpQuadrantHeight, which 158 reads; it has no Guid holder. The quadrant length, with
''' Guid, uses 165, 166 and 370.
''' </summary>
Friend NotInheritable Class SingletonHolder157
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DScalpQuadrantHeight = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder158
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpQuadrantHeight
    End Function
End Class
Friend NotInheritable Class SingletonHolder159
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DScalpEndAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder160
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DScalpEndAngle
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DScalpEndAngle
    End Function
End Class
''' <summary>
''' Extra space under the ball (161/162, Guid kept by 414) and under the toe (163/164, Guid 415) are
''' RadialDimension objects. SingletonHolder22 and 23 write the plain Double values of the same
''' names.
''' </summary>
Friend NotInheritable Class SingletonHolder161
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DExtraSpaceUnderBallFromPlatform = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder162
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DExtraSpaceUnderBallFromPlatform
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DExtraSpaceUnderBallFromPlatform
    End Function
End Class
Friend NotInheritable Class SingletonHolder163
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.RadialDimension)
        b.DExtraSpaceUnderToeFromPlatform = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder164
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DExtraSpaceUnderToeFromPlatform
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.RadialDimension
        Return b.DExtraSpaceUnderToeFromPlatform
    End Function
End Class
Friend NotInheritable Class SingletonHolder165
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DScalpQuadrantLength = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder166
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpQuadrantLength
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpQuadrantLength
    End Function
End Class
''' <summary>
''' Stores DScalpEndPointFromBallZ, read by 168, with its Guid kept by 371; the X counterpart is
''' 019.
''' </summary>
Friend NotInheritable Class SingletonHolder167
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DScalpEndPointFromBallZ = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder168
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpEndPointFromBallZ
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DScalpEndPointFromBallZ
    End Function
End Class
''' <summary>
''' Stores the platform toe exit angle, read by 170, with its Guid kept by 412.
''' </summary>
Friend NotInheritable Class SingletonHolder169
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DPlatformToeExitAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder170
    Friend Shared Function Fetch(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DPlatformToeExitAngle
    End Function
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DPlatformToeExitAngle
    End Function
End Class
''' <summary>
''' Stores the heel-bottom width for the quadrant, read by 172, with its Guid kept by 423.
''' </summary>
Friend NotInheritable Class SingletonHolder171
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DHeelBottomWidthForHeelQuadrant = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder172
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DHeelBottomWidthForHeelQuadrant
    End Function
End Class
''' <summary>
''' Medial quadrant curve: 173 and 175 store CPi and CPs (read by 174 and 176, Guids kept by 424 and
''' 425), and 177 to 179 store curves 1 to 3 (read by 426 to 428).
''' </summary>
Friend NotInheritable Class SingletonHolder173
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DMedialQuadrantCurveCPi = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder174
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DMedialQuadrantCurveCPi
    End Function
End Class
Friend NotInheritable Class SingletonHolder175
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DMedialQuadrantCurveCPs = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder176
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DMedialQuadrantCurveCPs
    End Function
End Class
Friend NotInheritable Class SingletonHolder177
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DMedialQuadrantCurve1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder178
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DMedialQuadrantCurve2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder179
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DMedialQuadrantCurve3 = value
    End Sub
End Class
''' <summary>
''' Lateral quadrant curve: 180 and 182 store CPi and CPs (read by 181 and 183, Guids kept by 429
''' and 430), and 184 to 186 store curves 1 to 3 (read by 431 to 433).
''' </summary>
Friend NotInheritable Class SingletonHolder180
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DLateralQuadrantCurveCPi = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder181
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DLateralQuadrantCurveCPi
    End Function
End Class
Friend NotInheritable Class SingletonHolder182
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DLateralQuadrantCurveCPs = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder183
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DLateralQuadrantCurveCPs
    End Function
End Class
Friend NotInheritable Class SingletonHolder184
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DLateralQuadrantCurve1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder185
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DLateralQuadrantCurve2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder186
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DLateralQuadrantCurve3 = value
    End Sub
End Class
''' <summary>
''' Quadrant curve angles: medial start and end (187 to 190, Guids kept by 434 and 435) and lateral
''' start and end (191 to 194, Guids 436 and 437).
''' </summary>
Friend NotInheritable Class SingletonHolder187
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DMedialQuadrantCurveStartAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder188
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DMedialQuadrantCurveStartAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder189
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DMedialQuadrantCurveEndAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder190
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DMedialQuadrantCurveEndAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder191
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DLateralQuadrantCurveStartAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder192
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DLateralQuadrantCurveStartAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder193
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DLateralQuadrantCurveEndAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder194
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DLateralQuadrantCurveEndAngle
    End Function
End Class
''' <summary>
''' Medial midway curve: 195 and 197 store CPi and CPs (read by 196 and 198, Guids kept by 438 and
''' 439), and 199 to 201 store curves 1 to 3 (read by 440 to 442).
''' </summary>
Friend NotInheritable Class SingletonHolder195
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DMedialMidwayCurveCPi = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder196
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DMedialMidwayCurveCPi
    End Function
End Class
Friend NotInheritable Class SingletonHolder197
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DMedialMidwayCurveCPs = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder198
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DMedialMidwayCurveCPs
    End Function
End Class
Friend NotInheritable Class SingletonHolder199
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DMedialMidwayCurve1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder200
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DMedialMidwayCurve2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder201
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DMedialMidwayCurve3 = value
    End Sub
End Class
''' <summary>
''' Lateral midway curve: 202 and 204 store CPi and CPs (read by 203 and 205, Guids kept by 443 and
''' 444), and 206 to 208 store curves 1 to 3 (read by 445 to 447).
''' </summary>
Friend NotInheritable Class SingletonHolder202
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DLateralMidwayCurveCPi = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder203
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DLateralMidwayCurveCPi
    End Function
End Class
Friend NotInheritable Class SingletonHolder204
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.LinearDimension)
        b.DLateralMidwayCurveCPs = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder205
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.LinearDimension
        Return b.DLateralMidwayCurveCPs
    End Function
End Class
Friend NotInheritable Class SingletonHolder206
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DLateralMidwayCurve1 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder207
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DLateralMidwayCurve2 = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder208
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.Curve)
        b.DLateralMidwayCurve3 = value
    End Sub
End Class
''' <summary>
''' Midway curve angles: medial start and end (209 to 212, Guids kept by 448 and 449) and lateral
''' start and end (213 to 216, Guids 450 and 451).
''' </summary>
Friend NotInheritable Class SingletonHolder209
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DMedialMidwayCurveStartAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder210
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DMedialMidwayCurveStartAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder211
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DMedialMidwayCurveEndAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder212
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DMedialMidwayCurveEndAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder213
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DLateralMidwayCurveStartAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder214
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DLateralMidwayCurveStartAngle
    End Function
End Class
Friend NotInheritable Class SingletonHolder215
    Friend Shared Sub SetValue(b As Bottom, value As Rhino.Geometry.AngularDimension)
        b.DLateralMidwayCurveEndAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder216
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.AngularDimension
        Return b.DLateralMidwayCurveEndAngle
    End Function
End Class
''' <summary>
''' Stores the Guid CSBID; SingletonHolder001 reads the CSBToeFront curve from the same Bottom.
''' </summary>
Friend NotInheritable Class SingletonHolder303
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.CSBID = id
    End Sub
End Class
''' <summary>
''' Reads the Profile curve, whose Guid SingletonHolder305 stores.
''' </summary>
Friend NotInheritable Class SingletonHolder304
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.Profile
    End Function
End Class
Friend NotInheritable Class SingletonHolder305
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.ProfileID = id
    End Sub
End Class
''' <summary>
''' Reads MidwayCurve, whose Guid SingletonHolder309 stores.
''' </summary>
Friend NotInheritable Class SingletonHolder308
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.MidwayCurve
    End Function
End Class
Friend NotInheritable Class SingletonHolder309
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.MidwayCurveID = id
    End Sub
End Class
''' <summary>
''' Reads ScalpEndEdge, whose Guid SingletonHolder325 stores.
''' </summary>
Friend NotInheritable Class SingletonHolder324
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.ScalpEndEdge
    End Function
End Class
Friend NotInheritable Class SingletonHolder325
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.ScalpEndEdgeID = id
    End Sub
End Class
''' <summary>
''' The Guid setters SingletonHolder326 to 337 each pair with the Guid reader numbered 103 lower:
''' 326 with 223, 327 with 224, and so on up to 337 with 234.
''' </summary>
Friend NotInheritable Class SingletonHolder326
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelBottomLengthForHeelBottomID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder327
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelBottomForwardOffsetForHeelBottomID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder328
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelBottomWidthForHeelBottomID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder329
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportBottomBorderXYMedialVectorToMidPointXID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder330
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportBottomBorderXYMedialVectorToMidPointYID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder331
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportBottomBorderXYLateralVectorToMidPointXID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder332
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportBottomBorderXYLateralVectorToMidPointYID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder333
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSquareBottomMedialCornerXID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder334
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSquareBottomMedialCornerYID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder335
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSquareBottomLateralCornerXID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder336
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSquareBottomLateralCornerYID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder337
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DScalpEndPointFromBallXID = id
    End Sub
End Class
''' <summary>
''' SingletonHolder338 and 339 pair with the readers 235 and 236.
''' </summary>
Friend NotInheritable Class SingletonHolder338
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorMedialBorderCPpID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder339
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorMedialBorderCPaID = id
    End Sub
End Class
''' <summary>
''' SingletonHolder340 to 342 read the border curves stored by 035 to 037; Nothing comes back for
''' any curve not yet stored.
''' </summary>
Friend NotInheritable Class SingletonHolder340
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorMedialBorder1
    End Function
End Class
Friend NotInheritable Class SingletonHolder341
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorMedialBorder2
    End Function
End Class
Friend NotInheritable Class SingletonHolder342
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorMedialBorder3
    End Function
End Class
''' <summary>
''' SingletonHolder343 and 344 pair with the readers 237 and 238.
''' </summary>
Friend NotInheritable Class SingletonHolder343
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorLateralBorderCPpID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder344
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorLateralBorderCPaID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder345
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorLateralBorder1
    End Function
End Class
Friend NotInheritable Class SingletonHolder346
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorLateralBorder2
    End Function
End Class
Friend NotInheritable Class SingletonHolder347
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorLateralBorder3
    End Function
End Class
''' <summary>
''' SingletonHolder348 and 349 pair with the readers 239 and 240.
''' </summary>
Friend NotInheritable Class SingletonHolder348
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportBottomBorderXYMedialPosteriorCPpID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder349
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportBottomBorderXYMedialPosteriorCPaID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder350
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DSupportBottomBorderXYMedialPosterior1
    End Function
End Class
Friend NotInheritable Class SingletonHolder351
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DSupportBottomBorderXYMedialPosterior2
    End Function
End Class
Friend NotInheritable Class SingletonHolder352
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DSupportBottomBorderXYMedialPosterior3
    End Function
End Class
''' <summary>
''' SingletonHolder353 and 354 pair with the readers 241 and 242.
''' </summary>
Friend NotInheritable Class SingletonHolder353
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportBottomBorderXYLateralPosteriorCPpID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder354
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportBottomBorderXYLateralPosteriorCPaID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder355
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DSupportBottomBorderXYLateralPosterior1
    End Function
End Class
Friend NotInheritable Class SingletonHolder356
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DSupportBottomBorderXYLateralPosterior2
    End Function
End Class
Friend NotInheritable Class SingletonHolder357
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DSupportBottomBorderXYLateralPosterior3
    End Function
End Class
''' <summary>
''' The toe-angle Guids pair in reverse order: 358 (lateral) with 245, 359 (anterior) with 244 and
''' 360 (medial) with 243.
''' </summary>
Friend NotInheritable Class SingletonHolder358
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportToeLateralAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder359
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportToeAnteriorAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder360
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSupportToeMedialAngleID = id
    End Sub
End Class
''' <summary>
''' SingletonHolder361 and 362 pair with the fillet Guid readers 246 and 247.
''' </summary>
Friend NotInheritable Class SingletonHolder361
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSquareBottomMedialCornerFilletID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder362
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DSquareBottomLateralCornerFilletID = id
    End Sub
End Class
''' <summary>
''' SingletonHolder363 to 371 store the Guids for the dimensions set by 078, 080, 082, 084, 086,
''' 132, 134, 165 and 167, in that order.
''' </summary>
Friend NotInheritable Class SingletonHolder363
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DTopPieceThicknessID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder364
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelTopLengthID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder365
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DBottomBodyThicknessUnderBallID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder366
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DBottomBodyThicknessUnderToeID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder367
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelBottomForwardOffsetForHeelProfileID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder368
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelBottomLengthForHeelProfileID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder369
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelFrontProfileRadiusToInflectionPointID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder370
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DScalpQuadrantLengthID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder371
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DScalpEndPointFromBallZID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder372
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelFrontProfileInferiorCPiID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder373
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelFrontProfileInferiorCPsID = id
    End Sub
End Class
''' <summary>
''' SingletonHolder374 to 376 read the inferior front-profile curves stored by 092 to 094.
''' </summary>
Friend NotInheritable Class SingletonHolder374
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DHeelFrontProfileInferior1
    End Function
End Class
Friend NotInheritable Class SingletonHolder375
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DHeelFrontProfileInferior2
    End Function
End Class
Friend NotInheritable Class SingletonHolder376
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DHeelFrontProfileInferior3
    End Function
End Class
Friend NotInheritable Class SingletonHolder377
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelFrontProfileSuperiorCPiID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder378
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelFrontProfileSuperiorCPsID = id
    End Sub
End Class
''' <summary>
''' SingletonHolder379 to 381 read superior curves 1 to 3, stored by 099, 1002 and 101.
''' </summary>
Friend NotInheritable Class SingletonHolder379
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DHeelFrontProfileSuperior1
    End Function
End Class
Friend NotInheritable Class SingletonHolder380
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DHeelFrontProfileSuperior2
    End Function
End Class
Friend NotInheritable Class SingletonHolder381
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DHeelFrontProfileSuperior3
    End Function
End Class
Friend NotInheritable Class SingletonHolder382
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorCurveInferiorCPiID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder383
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorCurveInferiorCPsID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder384
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorCurveInferior1
    End Function
End Class
Friend NotInheritable Class SingletonHolder385
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorCurveInferior2
    End Function
End Class
Friend NotInheritable Class SingletonHolder386
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorCurveInferior3
    End Function
End Class
Friend NotInheritable Class SingletonHolder387
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorCurveSuperiorCPiID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder388
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorCurveSuperiorCPsID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder389
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorCurveSuperior1
    End Function
End Class
Friend NotInheritable Class SingletonHolder390
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorCurveSuperior2
    End Function
End Class
Friend NotInheritable Class SingletonHolder391
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DPosteriorCurveSuperior3
    End Function
End Class
Friend NotInheritable Class SingletonHolder392
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DScalppCPpID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder393
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DScalppCPaID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder394
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DScalpp1
    End Function
End Class
Friend NotInheritable Class SingletonHolder395
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DScalpp2
    End Function
End Class
Friend NotInheritable Class SingletonHolder396
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DScalpp3
    End Function
End Class
Friend NotInheritable Class SingletonHolder397
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DScalpaCPpID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder398
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DScalpaCPaID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder399
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DScalpa1
    End Function
End Class
Friend NotInheritable Class SingletonHolder400
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DScalpa2
    End Function
End Class
Friend NotInheritable Class SingletonHolder401
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DScalpa3
    End Function
End Class
''' <summary>
''' SingletonHolder402 to 405 store the front-profile angle Guids in the order InferiorStart,
''' Inflection, AngleToInflectionPoint, SuperiorEnd, which is not the order of setters 116 to 122.
''' </summary>
Friend NotInheritable Class SingletonHolder402
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelFrontProfileInferiorStartAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder403
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelFrontProfileInflectionAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder404
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelFrontProfileAngleToInflectionPointID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder405
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelFrontProfileSuperiorEndAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder406
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorCurveInferiorStartAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder407
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorCurveInflectionAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder408
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorCurveSuperiorEndAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder409
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPosteriorCurveAngleToInflectionPointID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder410
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DScalpStartAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder411
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DScalpEndAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder412
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DPlatformToeExitAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder413
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DWedgeCutBehindBallLineID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder414
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DExtraSpaceUnderBallFromPlatformID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder415
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DExtraSpaceUnderToeFromPlatformID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder416
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DDroopAtHeelID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder417
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DDroopAtBallID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder418
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DDroopAtToeID = id
    End Sub
End Class
''' <summary>
''' SingletonHolder419 and 420 store the Guids of the medial and lateral quadrant curves as objects;
''' 421 and 422 read the QuadrantCurve and HeelQuadrantTop curves.
''' </summary>
Friend NotInheritable Class SingletonHolder419
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.MedialQuadrantCurveID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder420
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.LateralQuadrantCurveID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder421
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.QuadrantCurve
    End Function
End Class
Friend NotInheritable Class SingletonHolder422
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.HeelQuadrantTop
    End Function
End Class
Friend NotInheritable Class SingletonHolder423
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DHeelBottomWidthForHeelQuadrantID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder424
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DMedialQuadrantCurveCPiID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder425
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DMedialQuadrantCurveCPsID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder426
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DMedialQuadrantCurve1
    End Function
End Class
Friend NotInheritable Class SingletonHolder427
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DMedialQuadrantCurve2
    End Function
End Class
Friend NotInheritable Class SingletonHolder428
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DMedialQuadrantCurve3
    End Function
End Class
Friend NotInheritable Class SingletonHolder429
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DLateralQuadrantCurveCPiID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder430
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DLateralQuadrantCurveCPsID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder431
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DLateralQuadrantCurve1
    End Function
End Class
Friend NotInheritable Class SingletonHolder432
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DLateralQuadrantCurve2
    End Function
End Class
Friend NotInheritable Class SingletonHolder433
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DLateralQuadrantCurve3
    End Function
End Class
Friend NotInheritable Class SingletonHolder434
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DMedialQuadrantCurveStartAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder435
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DMedialQuadrantCurveEndAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder436
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DLateralQuadrantCurveStartAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder437
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DLateralQuadrantCurveEndAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder438
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DMedialMidwayCurveCPiID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder439
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DMedialMidwayCurveCPsID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder440
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DMedialMidwayCurve1
    End Function
End Class
Friend NotInheritable Class SingletonHolder441
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DMedialMidwayCurve2
    End Function
End Class
Friend NotInheritable Class SingletonHolder442
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DMedialMidwayCurve3
    End Function
End Class
Friend NotInheritable Class SingletonHolder443
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DLateralMidwayCurveCPiID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder444
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DLateralMidwayCurveCPsID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder445
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DLateralMidwayCurve1
    End Function
End Class
Friend NotInheritable Class SingletonHolder446
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DLateralMidwayCurve2
    End Function
End Class
Friend NotInheritable Class SingletonHolder447
    Friend Shared Function GetValue(b As Bottom) As Rhino.Geometry.Curve
        Return b.DLateralMidwayCurve3
    End Function
End Class
Friend NotInheritable Class SingletonHolder448
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DMedialMidwayCurveStartAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder449
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DMedialMidwayCurveEndAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder450
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DLateralMidwayCurveStartAngleID = id
    End Sub
End Class
Friend NotInheritable Class SingletonHolder451
    Friend Shared Sub SetValue(b As Bottom, id As Guid)
        b.DLateralMidwayCurveEndAngleID = id
    End Sub
End Class
''' <summary>
''' Runs Bottom.TryApplyMorphSlots with the document and applyAll passed through, and returns its
''' Boolean.
''' </summary>
Friend NotInheritable Class SingletonHolder452
    Friend Shared Function Run(b As Bottom, doc As Rhino.RhinoDoc, applyAll As Boolean) As Boolean
        Return b.TryApplyMorphSlots(doc, applyAll)
    End Function
End Class
''' <summary>
''' Stores superior curve 2, completing the set with 099 and 101; SingletonHolder380 reads it back.
''' </summary>
Friend NotInheritable Class SingletonHolder1002
    Friend Shared Sub Assign(b As Bottom, value As Rhino.Geometry.Curve)
        b.DHeelFrontProfileSuperior2 = value
    End Sub
End Class
''' <summary>
''' Every method returns l.AllowanceBallLineAngle, GetJewelType and GetFactorKey included.
''' </summary>
Friend NotInheritable Class SingletonHolder519
    Friend Shared Function GetValue(l As Last) As Double
        Return l.AllowanceBallLineAngle
    End Function
    Friend Shared Function GetFactorKey(o As Last) As Double
        Return o.AllowanceBallLineAngle
    End Function
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.AllowanceBallLineAngle
    End Function
    Friend Shared Function GetAngle(o As Last) As Double
        Return o.AllowanceBallLineAngle
    End Function
    Friend Shared Function GetJewelType(l As Last) As Double
        Return l.AllowanceBallLineAngle
    End Function
End Class
''' <summary>
''' Writes InstepLength, which SingletonHolder487 reads.
''' </summary>
Friend NotInheritable Class SingletonHolder491
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InstepLength = value
    End Sub
End Class
''' <summary>
''' SetValue and Write both store the Last's BallGirth, which SingletonHolder502 reads.
''' </summary>
Friend NotInheritable Class SingletonHolder503
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.BallGirth = value
    End Sub
    Friend Shared Sub Write(o As Last, value As Double)
        o.BallGirth = value
    End Sub
End Class
''' <summary>
''' SetValue and Write both store InstepGirth, which SingletonHolder500 reads.
''' </summary>
Friend NotInheritable Class SingletonHolder501
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.InstepGirth = value
    End Sub
    Friend Shared Sub Write(o As Last, value As Double)
        o.InstepGirth = value
    End Sub
End Class
''' <summary>
''' SetValue and Write both store BallWidth, which SingletonHolder518 reads.
''' </summary>
Friend NotInheritable Class SingletonHolder521
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.BallWidth = value
    End Sub
    Friend Shared Sub Write(o As Last, value As Double)
        o.BallWidth = value
    End Sub
End Class
''' <summary>
''' Reads MedialBallWidthPerp, written by SingletonHolder513.
''' </summary>
Friend NotInheritable Class SingletonHolder506
    Friend Shared Function GetValue(o As Last) As Double
        Return o.MedialBallWidthPerp
    End Function
End Class
''' <summary>
''' Reads LateralBallWidthPerp, written by SingletonHolder507.
''' </summary>
Friend NotInheritable Class SingletonHolder512
    Friend Shared Function GetValue(o As Last) As Double
        Return o.LateralBallWidthPerp
    End Function
End Class
Friend NotInheritable Class SingletonHolder487
    Friend Shared Function Invoke(o As Last) As Double
        Return o.InstepLength
    End Function
End Class
''' <summary>
''' SingletonHolder480 to 485 drive a Rhino GetOption prompt in the usual order. First set the
''' prompt (480) and optionally allow Enter (481). Then add OptionDouble entries (482) and call Get
''' (483) again while it returns GetResult.Option. Finally read CommandResult (484) and each
''' option's CurrentValue (485). The overloads taking GetBaseClass accept any Rhino getter.
''' </summary>
Friend NotInheritable Class SingletonHolder480
    Friend Shared Sub SetCommandPrompt(g As Rhino.Input.Custom.GetOption, prompt As String)
        g.SetCommandPrompt(prompt)
    End Sub
    Friend Shared Sub Invoke(g As Rhino.Input.Custom.GetBaseClass, prompt As String)
        g.SetCommandPrompt(prompt)
    End Sub
    Friend Shared Sub SetPrompt(g As Rhino.Input.Custom.GetBaseClass, prompt As String)
        g.SetCommandPrompt(prompt)
    End Sub
End Class
Friend NotInheritable Class SingletonHolder481
    Friend Shared Sub SetAcceptNothing(g As Rhino.Input.Custom.GetOption, value As Boolean)
        g.AcceptNothing(value)
    End Sub
    Friend Shared Sub Invoke(g As Rhino.Input.Custom.GetBaseClass, enable As Boolean)
        g.AcceptNothing(enable)
    End Sub
End Class
''' <summary>
''' Returns the index Rhino gives the new option; after Get returns GetResult.Option, comparing it
''' with the getter's OptionIndex tells which option was chosen. opt is passed ByRef so the user's
''' edits reach opt.CurrentValue.
''' </summary>
Friend NotInheritable Class SingletonHolder482
    Friend Shared Function AddOptionDouble(g As Rhino.Input.Custom.GetOption, name As String, ByRef opt As Rhino.Input.Custom.OptionDouble) As Integer
        Return g.AddOptionDouble(name, opt)
    End Function
    Friend Shared Function Invoke(g As Rhino.Input.Custom.GetBaseClass, name As String, ByRef opt As Rhino.Input.Custom.OptionDouble) As Integer
        Return g.AddOptionDouble(name, opt)
    End Function
    Friend Shared Function AddOption(g As Rhino.Input.Custom.GetBaseClass, englishName As String, ByRef numberValue As Rhino.Input.Custom.OptionDouble) As Integer
        Return g.AddOptionDouble(englishName, numberValue)
    End Function
End Class
Friend NotInheritable Class SingletonHolder483
    Friend Shared Function [Get](g As Rhino.Input.Custom.GetOption) As Rhino.Input.GetResult
        Return g.Get()
    End Function
    Friend Shared Function Invoke(g As Rhino.Input.Custom.GetOption) As Rhino.Input.GetResult
        Return g.Get()
    End Function
    Friend Shared Function GetOption(g As Rhino.Input.Custom.GetOption) As Rhino.Input.GetResult
        Return g.Get()
    End Function
End Class
Friend NotInheritable Class SingletonHolder484
    Friend Shared Function CommandResult(g As Rhino.Input.Custom.GetOption) As Rhino.Commands.Result
        Return g.CommandResult()
    End Function
    Friend Shared Function Invoke(g As Rhino.Input.Custom.GetBaseClass) As Rhino.Commands.Result
        Return g.CommandResult()
    End Function
End Class
''' <summary>
''' Gives the option's current number, which is the edited value once the user has changed it on the
''' command line and the initial value otherwise.
''' </summary>
Friend NotInheritable Class SingletonHolder485
    Friend Shared Function CurrentValue(opt As Rhino.Input.Custom.OptionDouble) As Double
        Return opt.CurrentValue
    End Function
    Friend Shared Function Invoke(opt As Rhino.Input.Custom.OptionDouble) As Double
        Return opt.CurrentValue
    End Function
End Class
''' <summary>
''' Apply and SetFlag both set the Bottom's DontGradeSupportBase flag.
''' </summary>
Friend NotInheritable Class SingletonHolder07
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Boolean)
        b.DontGradeSupportBase = value
    End Sub
    Friend Shared Sub SetFlag(o As Bottom, value As Boolean)
        o.DontGradeSupportBase = value
    End Sub
End Class
''' <summary>
''' SingletonHolder09 and 10 read the Last's BallGirthMult and InstepGirthMult; SingletonHolder11
''' writes BallWidthMult.
''' </summary>
Friend NotInheritable Class SingletonHolder09
    Friend Shared Function Read(o As Last) As Double
        Return o.BallGirthMult
    End Function
End Class
Friend NotInheritable Class SingletonHolder10
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirthMult
    End Function
End Class
Friend NotInheritable Class SingletonHolder11
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.BallWidthMult = value
    End Sub
End Class
''' <summary>
''' Writes OverallLastLength; SingletonHolder488, 493 and 495 write the other Overall values.
''' </summary>
Friend NotInheritable Class SingletonHolder08
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.OverallLastLength = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder12
    Friend Shared Function GetValue(o As Last) As Double
        Return o.HeelSeatDrop
    End Function
End Class
''' <summary>
''' SingletonHolder13, 15 and 16 read the Last's AMm, AMl and ATm angles as plain Doubles.
''' </summary>
Friend NotInheritable Class SingletonHolder13
    Friend Shared Function GetAngle(o As Last) As Double
        Return o.AMm
    End Function
End Class
Friend NotInheritable Class SingletonHolder15
    Friend Shared Function GetAngle(o As Last) As Double
        Return o.AMl
    End Function
End Class
Friend NotInheritable Class SingletonHolder16
    Friend Shared Function GetAngle(o As Last) As Double
        Return o.ATm
    End Function
End Class
''' <summary>
''' Writes OHc on the Last; SingletonHolder18 reads the separate OTc.
''' </summary>
Friend NotInheritable Class SingletonHolder17
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.OHc = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder18
    Friend Shared Function GetValue(o As Last) As Double
        Return o.OTc
    End Function
End Class
''' <summary>
''' SingletonHolder19 to 30 write plain Double parameters on a Bottom. Several share a name with a
''' dimension object held elsewhere, such as TopPieceThickness here against DTopPieceThickness in
''' SingletonHolder078, and these holders leave that object unchanged.
''' </summary>
Friend NotInheritable Class SingletonHolder19
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.FlareRatio = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder20
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.ComponentBodyBottomFlareAngle = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder21
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.HeelTopLength = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder22
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.ExtraSpaceUnderBallFromPlatform = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder23
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.ExtraSpaceUnderToeFromPlatform = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder24
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.TopPieceThickness = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder25
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.WedgeFrontEdgeThickness = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder26
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.SoleWallHeightOffset = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder27
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.SoleWallThicknessOffset = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder28
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.SoleThicknessUnderBall = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder29
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.SoleThicknessUnderToe = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder30
    Friend Shared Sub SetValue(o As Bottom, value As Double)
        o.DroopAtHeel = value
    End Sub
End Class
''' <summary>
''' MessageBox.Show opens a modal box with only an OK button and returns once the user closes it.
''' </summary>
Friend NotInheritable Class SingletonHolder32
    Friend Shared Sub Show(message As String)
        MessageBox.Show(message)
    End Sub
End Class
''' <summary>
''' SingletonHolder33 to 36 reach the document's ground plane: 33 gets doc.RenderSettings, 34 gets
''' its GroundPlane, and 35 (BeginChange) and 36 (EndChange) must bracket any edits, with each
''' BeginChange matched by one EndChange.
''' </summary>
Friend NotInheritable Class SingletonHolder33
    Friend Shared Function GetMaterialIndex(doc As Rhino.RhinoDoc) As Rhino.Render.RenderSettings
        Return doc.RenderSettings
    End Function
End Class
Friend NotInheritable Class SingletonHolder34
    Friend Shared Function GetMaterial(settings As Rhino.Render.RenderSettings) As Rhino.Render.GroundPlane
        Return settings.GroundPlane
    End Function
End Class
Friend NotInheritable Class SingletonHolder35
    Friend Shared Sub ChangeParent(plane As Rhino.Render.GroundPlane, context As Rhino.Render.RenderContent.ChangeContexts)
        plane.BeginChange(context)
    End Sub
End Class
Friend NotInheritable Class SingletonHolder36
    Friend Shared Sub Release(plane As Rhino.Render.GroundPlane)
        plane.EndChange()
    End Sub
End Class
''' <summary>
''' Writes BallWidthPerp, which is distinct from the medial and lateral values (SingletonHolder513,
''' 507) and from OverallBallWidthPerp (495).
''' </summary>
Friend NotInheritable Class SingletonHolder522
    Friend Shared Sub SetBodyX(o As Last, value As Double)
        o.BallWidthPerp = value
    End Sub
End Class
''' <summary>
''' Reads DataToMorph, which SingletonHolder39 writes.
''' </summary>
Friend NotInheritable Class SingletonHolder37
    Friend Shared Function GetActions(o As DocumentSettings) As String
        Return o.DataToMorph
    End Function
End Class
Friend NotInheritable Class SingletonHolder39
    Friend Shared Sub SetActions(o As DocumentSettings, value As String)
        o.DataToMorph = value
    End Sub
End Class
''' <summary>
''' SingletonHolder38, 40 and 41 read the LastGeometryType, InsertTemplate and BottomTemplate
''' strings from the document settings.
''' </summary>
Friend NotInheritable Class SingletonHolder38
    Friend Shared Function GetLastKey(o As DocumentSettings) As String
        Return o.LastGeometryType
    End Function
End Class
Friend NotInheritable Class SingletonHolder40
    Friend Shared Function GetInsertKey(o As DocumentSettings) As String
        Return o.InsertTemplate
    End Function
End Class
Friend NotInheritable Class SingletonHolder41
    Friend Shared Function GetBottomKey(o As DocumentSettings) As String
        Return o.BottomTemplate
    End Function
End Class
''' <summary>
''' Reads HasBeenScultped, which SingletonHolder44 writes.
''' </summary>
Friend NotInheritable Class SingletonHolder42
    Friend Shared Function NeedsCheck(o As Last) As Boolean
        Return o.HasBeenScultped
    End Function
End Class
Friend NotInheritable Class SingletonHolder44
    Friend Shared Sub SetNeedsCheck(o As Last, value As Boolean)
        o.HasBeenScultped = value
    End Sub
End Class
''' <summary>
''' Returns p.IsRefreshing, even though the method is named IsDebugMode.
''' </summary>
Friend NotInheritable Class SingletonHolder45
    Friend Shared Function IsDebugMode(p As BrariRex.BrariRexPlugIn) As Boolean
        Return p.IsRefreshing
    End Function
End Class
''' <summary>
''' Reads the Bottom's IsSeed, which SingletonHolder53 writes.
''' </summary>
Friend NotInheritable Class SingletonHolder51
    Friend Shared Function NeedsCheck(o As Bottom) As Boolean
        Return o.IsSeed
    End Function
End Class
Friend NotInheritable Class SingletonHolder53
    Friend Shared Sub SetNeedsCheck(o As Bottom, value As Boolean)
        o.IsSeed = value
    End Sub
End Class
''' <summary>
''' Both methods store BLJoinedWithBottom, which SingletonHolder49 reads; it is separate from BL and
''' the other Breps handled by the ShapeReader and ShapeWriter classes.
''' </summary>
Friend NotInheritable Class SingletonHolder48
    Friend Shared Sub SetCombined(o As Last, value As Rhino.Geometry.Brep)
        o.BLJoinedWithBottom = value
    End Sub
    Friend Shared Sub SetValue(o As Last, value As Rhino.Geometry.Brep)
        o.BLJoinedWithBottom = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder49
    Friend Shared Function GetCombined(o As Last) As Rhino.Geometry.Brep
        Return o.BLJoinedWithBottom
    End Function
    Friend Shared Function GetValue(o As Last) As Rhino.Geometry.Brep
        Return o.BLJoinedWithBottom
    End Function
End Class
''' <summary>
''' GetControl types ValueBox25 as TextBox, so TextBox members are available, while adpm returns the
''' same box typed as Control.
''' </summary>
Friend NotInheritable Class SingletonHolder56
    Friend Shared Function GetControl(p As BrariRexPanel) As TextBox
        Return p.ValueBox25
    End Function
    Friend Shared Function adpm(p As BrariRexPanel) As System.Windows.Forms.Control
        Return p.ValueBox25
    End Function
End Class
''' <summary>
''' Read and IsMarked both return the Insert's ArchHeightAsRatioOfArchLength Boolean.
''' </summary>
Friend NotInheritable Class SingletonHolder466
    Friend Shared Function Read(ByVal s As Insert) As Boolean
        Return s.ArchHeightAsRatioOfArchLength
    End Function
    Friend Shared Function IsMarked(ByVal s As Insert) As Boolean
        Return s.ArchHeightAsRatioOfArchLength
    End Function
End Class

''' <summary>
''' Returns the Last's BuildPrimaryGeometry result as Object, so a caller must convert it to the
''' expected type; the Bottom version in SingletonHolder004 and 221 is typed Boolean.
''' </summary>
Friend NotInheritable Class SingletonHolder46
    Friend Shared Function RebuildLast(o As Last, doc As Rhino.RhinoDoc) As Object
        Return o.BuildPrimaryGeometry(doc)
    End Function
End Class

''' <summary>
''' Update, Refresh and Apply all run CalculateTertiaryParameters and return its result as Object.
''' </summary>
Friend NotInheritable Class SingletonHolder504
    Friend Shared Function Update(o As Last) As Object
        Return o.CalculateTertiaryParameters()
    End Function
    Friend Shared Function Refresh(o As Last) As Object
        Return o.CalculateTertiaryParameters()
    End Function
    Friend Shared Function Apply(o As Last) As Object
        Return o.CalculateTertiaryParameters()
    End Function
End Class

''' <summary>
''' Update and Clean both call RecalculateValues.
''' </summary>
Friend NotInheritable Class SingletonHolder505
    Friend Shared Sub Update(o As Last)
        o.RecalculateValues()
    End Sub
    Friend Shared Sub Clean(o As Last)
        o.RecalculateValues()
    End Sub
End Class
''' <summary>
''' SingletonHolder223 to 247 read dimension Guids: 223 to 234 pair with setters 326 to 337, and 235
''' to 247 pair with the setters listed beside 3318 to 3433.
''' </summary>
Friend NotInheritable Class SingletonHolder223
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DHeelBottomLengthForHeelBottomID
    End Function
End Class
Friend NotInheritable Class SingletonHolder224
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DHeelBottomForwardOffsetForHeelBottomID
    End Function
End Class
Friend NotInheritable Class SingletonHolder225
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DHeelBottomWidthForHeelBottomID
    End Function
End Class
Friend NotInheritable Class SingletonHolder226
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportBottomBorderXYMedialVectorToMidPointXID
    End Function
End Class
Friend NotInheritable Class SingletonHolder227
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportBottomBorderXYMedialVectorToMidPointYID
    End Function
End Class
Friend NotInheritable Class SingletonHolder228
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportBottomBorderXYLateralVectorToMidPointXID
    End Function
End Class
Friend NotInheritable Class SingletonHolder229
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportBottomBorderXYLateralVectorToMidPointYID
    End Function
End Class
Friend NotInheritable Class SingletonHolder230
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSquareBottomMedialCornerXID
    End Function
End Class
Friend NotInheritable Class SingletonHolder231
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSquareBottomMedialCornerYID
    End Function
End Class
Friend NotInheritable Class SingletonHolder232
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSquareBottomLateralCornerXID
    End Function
End Class
Friend NotInheritable Class SingletonHolder233
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSquareBottomLateralCornerYID
    End Function
End Class
Friend NotInheritable Class SingletonHolder234
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DScalpEndPointFromBallXID
    End Function
End Class
Friend NotInheritable Class SingletonHolder235
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DPosteriorMedialBorderCPpID
    End Function
End Class
Friend NotInheritable Class SingletonHolder236
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DPosteriorMedialBorderCPaID
    End Function
End Class
Friend NotInheritable Class SingletonHolder237
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DPosteriorLateralBorderCPpID
    End Function
End Class
Friend NotInheritable Class SingletonHolder238
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DPosteriorLateralBorderCPaID
    End Function
End Class
Friend NotInheritable Class SingletonHolder239
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportBottomBorderXYMedialPosteriorCPpID
    End Function
End Class
Friend NotInheritable Class SingletonHolder240
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportBottomBorderXYMedialPosteriorCPaID
    End Function
End Class
Friend NotInheritable Class SingletonHolder241
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportBottomBorderXYLateralPosteriorCPpID
    End Function
End Class
Friend NotInheritable Class SingletonHolder242
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportBottomBorderXYLateralPosteriorCPaID
    End Function
End Class
Friend NotInheritable Class SingletonHolder243
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportToeMedialAngleID
    End Function
End Class
Friend NotInheritable Class SingletonHolder244
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportToeAnteriorAngleID
    End Function
End Class
Friend NotInheritable Class SingletonHolder245
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSupportToeLateralAngleID
    End Function
End Class
Friend NotInheritable Class SingletonHolder246
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSquareBottomMedialCornerFilletID
    End Function
End Class
Friend NotInheritable Class SingletonHolder247
    Friend Shared Function GetId(b As Bottom) As Guid
        Return b.DSquareBottomLateralCornerFilletID
    End Function
End Class
''' <summary>
''' Point3d is a structure, so the caller gets a copy of Mc, and changing it does not move the
''' Bottom's point.
''' </summary>
Friend NotInheritable Class SingletonHolder217
    Friend Shared Function GetPoint(b As Bottom) As Rhino.Geometry.Point3d
        Return b.Mc
    End Function
End Class
''' <summary>
''' Reads the Bottom's MakeSubdD flag.
''' </summary>
Friend NotInheritable Class SingletonHolder218
    Friend Shared Function GetFlag(b As Bottom) As Boolean
        Return b.MakeSubdD
    End Function
End Class
''' <summary>
''' SingletonHolder219 to 222 are Run-named copies of 002 to 005 and return the same Booleans.
''' </summary>
Friend NotInheritable Class SingletonHolder219
    Friend Shared Function Run(b As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return b.BuildDrawingGeometry(doc)
    End Function
End Class
Friend NotInheritable Class SingletonHolder220
    Friend Shared Function Run(b As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return b.CreateBottomDimensions(doc)
    End Function
End Class
Friend NotInheritable Class SingletonHolder221
    Friend Shared Function Run(b As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return b.BuildPrimaryGeometry(doc)
    End Function
End Class
Friend NotInheritable Class SingletonHolder222
    Friend Shared Function Run(b As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return b.BuildSecondaryGeometry(doc)
    End Function
End Class
''' <summary>
''' SingletonHolder54 and 55 run BuildPrimaryGeometry and BuildSecondaryGeometry but drop their
''' Boolean; use 221 or 222 to learn whether a build succeeded.
''' </summary>
Friend NotInheritable Class SingletonHolder54
    Friend Shared Sub RebuildBottom(o As Bottom, doc As Rhino.RhinoDoc)
        o.BuildPrimaryGeometry(doc)
    End Sub
End Class
Friend NotInheritable Class SingletonHolder55
    Friend Shared Sub RebuildEdge(o As Bottom, doc As Rhino.RhinoDoc)
        o.BuildSecondaryGeometry(doc)
    End Sub
End Class

''' <summary>
''' Validate runs RestoreFromDocument and returns its Boolean.
''' </summary>
Friend NotInheritable Class SingletonHolder43
    Friend Shared Function Validate(o As Last, doc As Rhino.RhinoDoc) As Boolean
        Return o.RestoreFromDocument(doc)
    End Function
End Class
''' <summary>
''' Reads the CSBToeFront curve; SingletonHolder303 stores the CSBID Guid.
''' </summary>
Friend NotInheritable Class SingletonHolder001
    Friend Shared Function [Get](b As Bottom) As Rhino.Geometry.NurbsCurve
        Return b.CSBToeFront
    End Function
End Class
''' <summary>
''' Reads the Foot's ArchLength, which SingletonHolder05 writes; SingletonHolder486 reads the Last's
''' value.
''' </summary>
Friend NotInheritable Class SingletonHolder04
    Friend Shared Function GetValue(o As Foot) As Double
        Return o.ArchLength
    End Function
End Class
Friend NotInheritable Class SingletonHolder05
    Friend Shared Sub SetValue(o As Foot, value As Double)
        o.ArchLength = value
    End Sub
End Class
''' <summary>
''' Writes MedialBallWidthPerp, which SingletonHolder506 reads.
''' </summary>
Friend NotInheritable Class SingletonHolder513
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.MedialBallWidthPerp = value
    End Sub
End Class
''' <summary>
''' Writes LateralBallWidthPerp, which SingletonHolder512 reads.
''' </summary>
Friend NotInheritable Class SingletonHolder507
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.LateralBallWidthPerp = value
    End Sub
End Class
''' <summary>
''' SingletonHolder488, 493 and 495 write the Last's OverallArchLength, OverallHeelWidth and
''' OverallBallWidthPerp.
''' </summary>
Friend NotInheritable Class SingletonHolder488
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.OverallArchLength = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder493
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.OverallHeelWidth = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder495
    Friend Shared Sub SetValue(o As Last, value As Double)
        o.OverallBallWidthPerp = value
    End Sub
End Class
''' <summary>
''' HideForm and Invoke both just call BuildDocument, and neither hides the form.
''' </summary>
Friend NotInheritable Class SingletonHolder06
    ' The form's Template (MainForm.ApplyShapeChangesOtherVersion, the plain twin of MainForm.RefreshChartSeries, calls it so; it is declared
    ' nowhere): the form's values taken into the design, which is the form's BuildDocument.
    Friend Shared Sub HideForm(f As MainForm)
        f.BuildDocument()
    End Sub
    Friend Shared Sub Invoke(f As MainForm)
        f.BuildDocument()
    End Sub
End Class
''' <summary>
''' Math.Abs(Integer.MinValue) throws OverflowException, because +2147483648 does not fit in an
''' Integer.
''' </summary>
Friend NotInheritable Class SingletonHolder57
    Friend Shared Function Absolute(value As Integer) As Integer
        Return Math.Abs(value)
    End Function
End Class
''' <summary>
''' Removes every item from the combo box list; a following SingletonHolder60.AddItem then returns
''' 0.
''' </summary>
Friend NotInheritable Class SingletonHolder59
    Friend Shared Sub ClearItems(items As ComboBox.ObjectCollection)
        items.Clear()
    End Sub
End Class
''' <summary>
''' Returns the zero-based index of the added item, which is the previous count for an unsorted
''' list.
''' </summary>
Friend NotInheritable Class SingletonHolder60
    Friend Shared Function AddItem(items As ComboBox.ObjectCollection, item As Object) As Integer
        Return items.Add(item)
    End Function
End Class
''' <summary>
''' SingletonHolder61 and 62 read and write c.Text. Setting a different text raises TextChanged, so
''' handlers also run on programmatic updates.
''' </summary>
Friend NotInheritable Class SingletonHolder61
    Friend Shared Function GetText(c As Control) As String
        Return c.Text
    End Function
End Class
Friend NotInheritable Class SingletonHolder62
    Friend Shared Sub SetText(c As Control, value As String)
        c.Text = value
    End Sub
End Class
''' <summary>
''' Runs DesignSandalBody with forPostProcessing passed through and returns its Boolean.
''' </summary>
Friend NotInheritable Class SingletonHolder50
    Friend Shared Function BuildSide(o As Insert, doc As Rhino.RhinoDoc, forPostProcessing As Boolean) As Boolean
        Return o.DesignSandalBody(doc, forPostProcessing)
    End Function
End Class
''' <summary>
''' Validate runs DesignBodyForBottoms and returns its Boolean.
''' </summary>
Friend NotInheritable Class SingletonHolder52
    Friend Shared Function Validate(o As Bottom, doc As Rhino.RhinoDoc) As Boolean
        Return o.DesignBodyForBottoms(doc)
    End Function
End Class

''' <summary>
''' Passes keepFlange through to the Last's UpdateGeometry and returns its Boolean.
''' </summary>
Friend NotInheritable Class SingletonHolder47
    Friend Shared Function RebuildFlange(o As Last, doc As Rhino.RhinoDoc, keepFlange As Boolean) As Boolean
        Return o.UpdateGeometry(doc, keepFlange)
    End Function
End Class
