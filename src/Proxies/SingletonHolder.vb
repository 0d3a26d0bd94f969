Friend NotInheritable Class SingletonHolder455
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
    Friend Shared Function szo() As BrariRex.BrariRexPlugIn
        Return BrariRex.BrariRexPlugIn.Instance
    End Function
End Class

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
    Friend Shared Function szq(p As BrariRex.BrariRexPlugIn) As Last
        Return p.LastActive
    End Function
End Class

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
    Friend Shared Function szs(p As BrariRex.BrariRexPlugIn) As Insert
        Return p.InsertActive
    End Function
End Class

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
    Friend Shared Function tbe(p As BrariRex.BrariRexPlugIn) As DocumentSettings
        Return p.CurrentDocumentSettings
    End Function
End Class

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
Friend NotInheritable Class SingletonHolder454
    Friend Shared Function applyMorph(ByVal doc As Rhino.RhinoDoc, ByVal cageMesh As Rhino.Geometry.Mesh, ByVal targetId As Guid, ByVal points() As Rhino.Geometry.Point3d) As Boolean
        Return InteractiveCageModule.StartInteractiveCageEdit(doc, cageMesh, targetId, points)
    End Function
End Class
Friend NotInheritable Class SingletonHolder58
    Friend Shared Sub Apply(menu As ContextMenuStrip, control As Control, x As Integer, y As Integer)
        menu.Show(control, x, y)
    End Sub
    Friend Shared Sub ShowMenu(menu As ContextMenuStrip, control As Control, x As Integer, y As Integer)
        menu.Show(control, x, y)
    End Sub
End Class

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

Friend NotInheritable Class SingletonHolder14
    Friend Shared Function Apply(ByVal angle As Double) As Double
        Return Math.Cos(angle)
    End Function
End Class
Friend NotInheritable Class SingletonHolder464
    Friend Shared Function Round(ByVal value As Double, ByVal digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function Compute(ByVal value As Double, ByVal digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
    Friend Shared Function tag(ByVal value As Double, ByVal digits As Integer) As Double
        Return Math.Round(value, digits)
    End Function
End Class
Friend NotInheritable Class SingletonHolder520
    Friend Shared Function Apply(ByVal angle As Double) As Double
        Return Math.Sin(angle)
    End Function
End Class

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
    Friend Shared Function GetBottomSettings(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
    Friend Shared Function GetCurve(p As BrariRex.BrariRexPlugIn) As Bottom
        Return p.BottomActive
    End Function
End Class
Friend NotInheritable Class SingletonHolder465
    Friend Shared Function Round(value As Double) As Double
        Return Math.Round(value)
    End Function
    Friend Shared Function tai(value As Double) As Double
        Return Math.Round(value)
    End Function
End Class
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
End Class
Friend NotInheritable Class SingletonHolder486
    Friend Shared Function GetValue(o As Last) As Double
        Return o.ArchLength
    End Function
End Class
Friend NotInheritable Class SingletonHolder500
    Friend Shared Function GetValue(o As Last) As Double
        Return o.InstepGirth
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.InstepGirth
    End Function
End Class
Friend NotInheritable Class SingletonHolder502
    Friend Shared Function GetValue(o As Last) As Double
        Return o.BallGirth
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.BallGirth
    End Function
End Class
Friend NotInheritable Class SingletonHolder518
    ' The ball width: Insert.9 splits a line of this length medial/lateral across the ball, and
    ' MainForm.4/.6 relate it to the perpendicular ball width through the ball angle's sine.
    Friend Shared Function GetValue(o As Last) As Double
        Return o.BallWidth
    End Function
    Friend Shared Function Read(o As Last) As Double
        Return o.BallWidth
    End Function
End Class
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
End Class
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
End Class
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
End Class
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
End Class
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
End Class
Friend NotInheritable Class SingletonHolder453
    Friend Shared Function EulerPoly(ByVal geom As Last, ByVal ParamArray p() As Rhino.Geometry.Point3d) As Rhino.Geometry.Mesh
        Return geom.BuildMesh(p(0), p(1), p(2), p(3), p(4), p(5), p(6), p(7), p(8), p(9), p(10), p(11), p(12), p(13), p(14), p(15), p(16), p(17), p(18), p(19), p(20), p(21), p(22), p(23), p(24), p(25), p(26))
    End Function
End Class
Friend NotInheritable Class SingletonHolder468
    Friend Shared Function tao(l As Last) As Double
        Return l.Length
    End Function
    Friend Shared Function Read(l As Last) As Double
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
Friend NotInheritable Class SingletonHolder519
    Friend Shared Function Read(ByVal l As Last) As Double
        Return l.HeelGapTotal
    End Function
End Class
Friend NotInheritable Class SingletonHolder07
    Friend Shared Sub Apply(ByVal b As Bottom, ByVal value As Boolean)
        b.DontGradeSupportBase = value
    End Sub
End Class
Friend NotInheritable Class SingletonHolder466
    Friend Shared Function Read(ByVal s As Insert) As Boolean
        Return s.ArchHeightAsRatioOfArchLength
    End Function
    Friend Shared Function IsMarked(ByVal s As Insert) As Boolean
        Return s.ArchHeightAsRatioOfArchLength
    End Function
End Class
