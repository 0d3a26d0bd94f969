Imports System.Reflection
Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.UI

' Runs a command's work and closes each window it opens as it shows (message boxes, dialogs),
' keeping what each showed: its type and its texts.
Friend Module ShownWindows
    ''' <summary>
    ''' One record per window caught while an action runs: Kind is the form's runtime type, and
    ''' Texts holds the caption first, then the value of each non-public instance string field the
    ''' reflection lookup returns. Because a field may hold Nothing, Texts can contain Nothing
    ''' entries.
    ''' </summary>
    Friend Class Shown
        Public Kind As Type
        Public Texts As New List(Of String)
    End Class

    ''' <summary>
    ''' Takes a snapshot of the forms already open, then runs the action with a 100 ms Windows Forms
    ''' timer started. That timer's Tick runs on the UI thread only while messages are pumped, for
    ''' example inside a modal dialog's loop. On each tick, every form opened since the snapshot is
    ''' recorded and closed, which ends a modal loop and lets the action go on. Windows come back in
    ''' the order they were caught. A form the action opens and leaves open without pumping messages
    ''' is never seen.
    ''' </summary>
    Friend Function Closing(action As Action) As List(Of Shown)
        Dim shown As New List(Of Shown)
        ' Forms open before the action, such as the panel's host, are kept out, so they are
        ' neither recorded nor closed; Except compares the forms by reference.
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' ToList fixes the set of new forms before any of them is closed,
                               ' so closing one does not change the sequence being walked.
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().Except(before).ToList()
                                   Dim w As New Shown With {.Kind = f.GetType()}
                                   w.Texts.Add(f.Text)
                                   ' Only instance fields that are not public are read. These are
                                   ' where the caught dialogs keep their texts, which lets a test
                                   ' look for a value the window showed, as the id check in the
                                   ' first test does.
                                   For Each fi As FieldInfo In f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
                                       If fi.FieldType Is GetType(String) Then w.Texts.Add(CStr(fi.GetValue(f)))
                                   Next
                                   shown.Add(w)
                                   ' Closing a form shown with ShowDialog returns control to the
                                   ' code that showed it, so the action can finish.
                                   f.Close()
                               Next
                           End Sub
        ' The timer starts before the action so that windows opened at its very start are caught
        ' too.
        t.Start()
        Try
            action()
        Finally
            ' The timer is stopped and disposed in Finally, so no tick can fire after the action,
            ' even when the action throws.
            t.Stop()
            t.Dispose()
        End Try
        Return shown
    End Function

    ''' <summary>
    ''' Windows are matched by the simple type name only, in the order caught, so any form class
    ''' named MessageBoxForm counts.
    ''' </summary>
    Friend Function MessageBoxes(shown As List(Of Shown)) As List(Of Shown)
        Return shown.Where(Function(w) w.Kind.Name = "MessageBoxForm").ToList()
    End Function

    ' The plug-in's panel, which the commands switch on and off; closed by the caller.
    Friend Function OpenedPanel() As BrariRexPanel
        ' The panel is closed and opened again, so each test opens it itself whatever an earlier
        ' test left behind.
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Panels.OpenPanel(BrariRexPanel.PanelId)
        ' m_UserControl is what the tests reach the panel through. They read and set its Parent's
        ' Enabled flag to see whether a command switched the panel on or off.
        Return BrariRexPlugIn.Instance.m_UserControl
    End Function
End Module

' Commands G to I: the work each does behind its licence check, run through the host session.
<Collection("UI")>
Public Class CommandsB1Tests

    ''' <summary>
    ''' The plug-in instance is shared by every test, so each test sets the editing flag it relies
    ''' on. A new DocumentSettings carries only that flag, and the same instance is returned so the
    ''' test can go on setting it up.
    ''' </summary>
    Private Shared Function Editing(value As Boolean) As BrariRexPlugIn
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = value}
        Return p
    End Function

    ''' <summary>
    ''' A point's id is given as the scripted answer to the pick. The command resumes the plug-in,
    ''' switches the panel off, shows three message boxes, and the first window caught holds the id
    ''' among its texts.
    ''' </summary>
    <Fact>
    Public Sub GetObjectIDNameShowsThePickedObjectsId()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    ' Suspended is set beforehand, so a False afterwards shows that the command
                    ' cleared it.
                    p.IsSuspended = True
                    Dim id As Guid = s.Doc.Objects.AddPoint(New Point3d(1, 2, 3))
                    Dim r As Result
                    ' Closing runs the action at once, so r holds the command's result before the
                    ' asserts read it.
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("GetObjectIDName", New String() {id.ToString()}))
                    Assert.Equal(Result.Success, r)
                    Assert.False(p.IsSuspended)
                    Assert.False(panel.Parent.Enabled)
                    Assert.Equal(3, MessageBoxes(shown).Count)
                    ' shown(0) is the first window of any kind caught, not the first message box.
                    Assert.Contains(id.ToString(), shown(0).Texts)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A pick that is cancelled (no answer) cancels the command: no id is read and no message shown.
    <Fact>
    Public Sub GetObjectIDNameCancelledPickCancelsTheCommand()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Dim r As Result
                    ' An empty script gives the pick no answer.
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("GetObjectIDName", New String() {}))
                    Assert.Equal(Result.Cancel, r)
                    ' A Nothing LastException shows that Cancel came back as the command's result
                    ' and not from an exception.
                    Assert.Null(s.LastException)
                    Assert.Empty(MessageBoxes(shown))
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The grip filter of both picks is a hidden-table entry (0: any object, as in the host), so
    ' both take the point. It is no grip (the stand-in makes none), so the command moves nothing,
    ' selects no owner, redraws and succeeds.
    <Fact>
    Public Sub MoveObjectGripsResumesThePanelAndLeavesPickedObjectsThatAreNoGrips()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    ' The panel is switched off here, so True afterwards shows that the command
                    ' switched it on.
                    panel.Parent.Enabled = False
                    Dim id As Guid = s.Doc.Objects.AddPoint(New Point3d(1, 2, 10))
                    Dim r As Result = s.Run("moveobjectgrips", New String() {id.ToString(), id.ToString()})
                    Assert.Equal(Result.Success, r)
                    ' A count of 0 shows that both scripted ids were read, one per pick.
                    Assert.Equal(0, Rhino.Input.InputScript.Count)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Dim o As Rhino.DocObjects.RhinoObject = Assert.Single(s.Doc.Objects)
                    Assert.Equal(New Point3d(1, 2, 10), DirectCast(o.Geometry, Rhino.Geometry.Point).Location)
                    ' IsSelected returns a number; 0 means the point was not selected.
                    Assert.Equal(0, o.IsSelected(False))
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' A grip owned by a point, both at (1, 2, 10), is given as the answer to both picks.
    ''' Afterwards the grip stands at (1, 2, 0): only z changes, from 10 to 0. Its owner is
    ''' selected, while in the test above a plain point was left unselected.
    ''' </summary>
    <Fact>
    Public Sub MoveObjectGripsMovesAPickedGripAndSelectsItsOwner()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Editing(False)
                OpenedPanel()
                Try
                    Dim owner As Guid = s.Doc.Objects.AddPoint(New Point3d(1, 2, 10))
                    Dim grip As New Rhino.DocObjects.GripObject With {.OwnerId = owner, .CurrentLocation = New Point3d(1, 2, 10)}
                    Dim gid As Guid = s.Doc.Objects.AddObject(grip, New Rhino.DocObjects.ObjectAttributes())
                    Assert.Equal(Result.Success, s.Run("moveobjectgrips", New String() {gid.ToString(), gid.ToString()}))
                    Assert.Equal(New Point3d(1, 2, 0), grip.CurrentLocation)
                    Assert.Equal(1, s.Doc.Objects.Find(owner).IsSelected(False))
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' While editing, the command shows one message and still returns Success. The scripted answer
    ''' is left unread (a count of 1), so no grip pick was asked for.
    ''' </summary>
    <Fact>
    Public Sub MoveObjectGripsWhileEditingTellsSoAndAsksForNoGrip()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Editing(True)
                OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("moveobjectgrips", New String() {"selected"}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Equal(1, Rhino.Input.InputScript.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' ImportLast resumes the plug-in and switches the panel off, but it shows no window of any
    ''' kind and adds no object to the document.
    ''' </summary>
    <Fact>
    Public Sub ImportLastResumesThePluginAndDisablesThePanelWithoutImporting()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("ImportLast", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.False(p.IsSuspended)
                    Assert.False(panel.Parent.Enabled)
                    Assert.Empty(shown)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The editing flag is read before the resume, and a message tells of it.
    <Fact>
    Public Sub ImportLastWhileEditingShowsItsMessage()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(True)
                OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("ImportLast", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    ' The flag is still True afterwards, so the command does not clear it.
                    Assert.True(p.CurrentDocumentSettings.CurrentlyEditing)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' With the answer "yes", IncludeInsert goes from False to True, the plug-in resumes and the
    ''' panel is switched on.
    ''' </summary>
    <Fact>
    Public Sub IncludeInsertSetsTheInsertFromTheAnswer()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                ' LicenceType is set because the shared instance keeps whatever value the last
                ' test gave it.
                p.LicenceType = ""
                p.InsertActive = New Insert With {.IncludeInsert = False}
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    ' The panel is switched off first, so the True below is the command's doing.
                    panel.Parent.Enabled = False
                    Assert.Equal(Result.Success, s.Run("IncludeInsert", New String() {"yes"}))
                    Assert.True(p.InsertActive.IncludeInsert)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The prompt starts at False and its result is not checked: a cancelled prompt excludes the insert.
    <Fact>
    Public Sub IncludeInsertCancelledExcludesAnIncludedInsert()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                p.LicenceType = ""
                p.InsertActive = New Insert With {.IncludeInsert = True}
                OpenedPanel()
                Try
                    Assert.Equal(Result.Success, s.Run("IncludeInsert", New String() {"cancel"}))
                    ' The insert was included before the run and is excluded after it, although
                    ' the prompt was cancelled.
                    Assert.False(p.InsertActive.IncludeInsert)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' With LicenceType "trial" the command still returns Success but does nothing. IncludeInsert
    ''' stays False, the plug-in stays suspended, and "yes" is never read, so the script still holds
    ''' it. No panel is opened here.
    ''' </summary>
    <Fact>
    Public Sub IncludeInsertWithAnotherLicenceTypeChangesNothing()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                p.LicenceType = "trial"
                p.InsertActive = New Insert With {.IncludeInsert = False}
                p.IsSuspended = True
                Try
                    Assert.Equal(Result.Success, s.Run("IncludeInsert", New String() {"yes"}))
                    Assert.False(p.InsertActive.IncludeInsert)
                    Assert.True(p.IsSuspended)
                    Assert.Equal(1, Rhino.Input.InputScript.Count)
                Finally
                    ' The shared instance is put back, so the "trial" licence and the suspension
                    ' do not reach later tests.
                    p.LicenceType = Nothing
                    p.IsSuspended = False
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' While editing, the command returns Cancel after one message box. The insert flag is left
    ''' True and the answer "no" stays unread in the script.
    ''' </summary>
    <Fact>
    Public Sub IncludeInsertWhileEditingCancelsWithAMessage()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(True)
                p.LicenceType = ""
                p.InsertActive = New Insert With {.IncludeInsert = True}
                OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("IncludeInsert", New String() {"no"}))
                    Assert.Equal(Result.Cancel, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.True(p.InsertActive.IncludeInsert)
                    Assert.Equal(1, Rhino.Input.InputScript.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' Sample holds one property of each kind the resolver must sort: primitives, a string, and
    ''' values that are not primitives. Each property has a fixed default, so the serialised text
    ''' can be compared as a whole.
    ''' </summary>
    Public Class Sample
        Public Property Name As String = "last"
        Public Property Count As Integer = 3
        Public Property Length As Double = 2.5
        Public Property Left As Boolean = True
        Public Property Price As Decimal = 1D
        Public Property Made As New Date(2020, 1, 2)
        Public Property Id As Guid = Guid.Empty
        Public Property Kind As DayOfWeek = DayOfWeek.Monday
        Public Property Width As Double? = 1.0
        Public Property Items As New List(Of Integer) From {1, 2}
        Public Property Tags As String() = {"a"}
    End Class

    ' Only primitives and strings are written: decimals, dates, ids, enums, nullables, lists and
    ' arrays are left out.
    <Fact>
    Public Sub SimpleTypesOnlyResolverKeepsPrimitivesAndStrings()
        ' The resolver is given through the settings, so it applies to every property of Sample.
        Dim settings As New Newtonsoft.Json.JsonSerializerSettings()
        settings.ContractResolver = New SimpleTypesOnlyContractResolver()
        Dim json As String = Newtonsoft.Json.JsonConvert.SerializeObject(New Sample(), settings)
        ' Properties keep their declared order. Width is Double? and is left out, although Length,
        ' a Double, is written, so the nullable wrapper alone excludes it.
        Assert.Equal("{""Name"":""last"",""Count"":3,""Length"":2.5,""Left"":true}", json)
    End Sub

    ' A filter already stored in the shared cache is used as it is.
    <Fact>
    Public Sub SimpleTypesOnlyResolverUsesTheCachedFilter()
        Dim settings As New Newtonsoft.Json.JsonSerializerSettings()
        Try
            ' The filter is stored in the shared cache before the resolver is made, and it keeps
            ' only Count.
            SimpleTypesOnlyContractResolver.FilterCache.PropertyFilter = Function(jp) jp.PropertyName = "Count"
            settings.ContractResolver = New SimpleTypesOnlyContractResolver()
            ' Only Count is written: the cached filter replaces the type-based rule entirely, so
            ' Name, Length and Left are dropped too.
            Assert.Equal("{""Count"":3}", Newtonsoft.Json.JsonConvert.SerializeObject(New Sample(), settings))
        Finally
            ' The cache is reset in Finally, so this filter does not carry into other tests that
            ' serialise through it.
            SimpleTypesOnlyContractResolver.FilterCache.PropertyFilter = Nothing
        End Try
    End Sub

End Class
