Imports System.Windows.Forms
Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.UI

' Commands M to T and the folder watcher: the work each does behind its licence check, run
' through the host session.
<Collection("UI")>
Public Class CommandsB2Tests

    ''' <summary>
    ''' The plug-in instance is shared by all tests, so the editing flag is set afresh here. A new
    ''' DocumentSettings carries only that flag, and the same instance is returned for further
    ''' setup.
    ''' </summary>
    Private Shared Function Editing(value As Boolean) As BrariRexPlugIn
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = value}
        Return p
    End Function

    ' The dialog opens modeless, as the program opens its other forms, and the command returns.
    <Fact>
    Public Sub OptionsResetThePluginAndOpenTheOptionsDialog()
        ' Before the run, the plug-in is initialized and suspended, the panel is off,
        ' ModelDimensions is Nothing and Top is the active view. Afterwards the plug-in is no
        ' longer initialized or suspended, the panel is on, ModelDimensions and Doc are set, and
        ' the view named in the settings is active.
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsInitialized = True
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    p.ModelDimensions = Nothing
                    ' Front is named in the settings, so the active view changing to Front shows
                    ' the command switched views from those settings.
                    p.Settings.ViewNames = New String() {"Front"}
                    s.Doc.Views.ActiveView = s.Doc.Views.Find("Top", False)
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("openbravotoroptions", New String() {}))
                    ' The settings are put back right after the run, before any assert can end the
                    ' test.
                    p.Settings.ViewNames = Nothing
                    Assert.Same(s.Doc.Views.Find("Front", False), s.Doc.Views.ActiveView)
                    Assert.False(p.IsInitialized)
                    Assert.Equal(Result.Success, r)
                    ' No window was caught, so the options form was not closed by Closing; it is
                    ' still open and is found below.
                    Assert.Empty(shown)
                    Dim form As OptionsForm = Assert.Single(Application.OpenForms.OfType(Of OptionsForm)().ToList())
                    Assert.Equal(5, form.TabControl1.TabPages.Count)
                    Assert.Same(form.TabPage1, form.GrdLine_cbox.Parent)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.NotNull(p.ModelDimensions)
                    Assert.Same(s.Doc, p.Doc)
                Finally
                    ' The options form is closed here because Closing never saw it.
                    For Each f As OptionsForm In Application.OpenForms.OfType(Of OptionsForm)().ToList()
                        f.Close()
                    Next
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Not yet initialized, a message tells so first; without the panel its state cannot be set,
    ' and that error is discarded: the dialog opens all the same.
    <Fact>
    Public Sub OptionsWithoutThePanelOrInitializationStillOpenAfterAMessage()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                Panels.ClosePanel(BrariRexPanel.PanelId)
                p.IsInitialized = False
                Dim r As Result
                Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("openbravotoroptions", New String() {}))
                Assert.Equal(Result.Success, r)
                ' The only window caught is the message box; the options form stays open and is
                ' counted separately below.
                Assert.Equal(1, shown.Count)
                Assert.Equal("MessageBoxForm", shown(0).Kind.Name)
                Assert.Single(Application.OpenForms.OfType(Of OptionsForm)().ToList())
                ' No Try wraps this test, so the form is closed only once every assert before it
                ' has passed.
                For Each f As OptionsForm In Application.OpenForms.OfType(Of OptionsForm)().ToList()
                    f.Close()
                Next
            End Sub)
    End Sub

    ' The answer to the question is never the table's value, so the slot is written as excluded.
    <Fact>
    Public Sub ToggleThongSlotInclusionWritesTheAnswerOntoTheLast()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                p.LicenceType = ""
                p.LastActive = New Last With {.IncludeThongSlot = True}
                p.IsInitialized = True
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    Dim r As Result
                    ' ModelDimensions and Doc are cleared, so their values afterwards show that
                    ' the command sets them.
                    p.ModelDimensions = Nothing
                    p.Doc = Nothing
                    p.Settings.ViewNames = New String() {"Front"}
                    s.Doc.Views.ActiveView = s.Doc.Views.Find("Top", False)
                    ' The question's message box is closed by Closing without any answer being
                    ' chosen.
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("ToggleThongSlotInclusion", New String() {}))
                    p.Settings.ViewNames = Nothing
                    Assert.NotNull(p.ModelDimensions)
                    Assert.Same(s.Doc, p.Doc)
                    Assert.Same(s.Doc.Views.Find("Front", False), s.Doc.Views.ActiveView)
                    Assert.False(p.IsInitialized)
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.False(p.LastActive.IncludeThongSlot)
                    Assert.False(p.IsSuspended)
                    ' Unlike the options command, this one leaves the panel switched off.
                    Assert.False(panel.Parent.Enabled)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' With LicenceType "trial", no window opens, the slot flag stays True and the plug-in stays
    ''' suspended, yet the result is Success.
    ''' </summary>
    <Fact>
    Public Sub ToggleThongSlotInclusionWithAnotherLicenceTypeLeavesAllAsItWas()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                p.LicenceType = "trial"
                p.LastActive = New Last With {.IncludeThongSlot = True}
                p.IsSuspended = True
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("ToggleThongSlotInclusion", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Empty(shown)
                    Assert.True(p.LastActive.IncludeThongSlot)
                    Assert.True(p.IsSuspended)
                Finally
                    ' The shared instance is reset, so the "trial" licence and the suspension do
                    ' not reach other tests.
                    p.LicenceType = Nothing
                    p.IsSuspended = False
                End Try
            End Sub)
    End Sub

    ''' <summary>
    ''' While editing, one message is shown. The flag and IsInitialized are both left True, so the
    ''' command stops before its reset of the plug-in.
    ''' </summary>
    <Fact>
    Public Sub ToggleThongSlotInclusionWhileEditingOnlyTellsSo()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(True)
                p.LicenceType = ""
                p.LastActive = New Last With {.IncludeThongSlot = True}
                p.IsInitialized = True
                OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("ToggleThongSlotInclusion", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.True(p.LastActive.IncludeThongSlot)
                    Assert.True(p.IsInitialized)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The settings' properties are read late-bound with the call type from the hidden table (0),
    ' which the call refuses: the picked object is never named, and the refresh the command
    ' switched off is switched on again.
    <Fact>
    Public Sub NameObjectsInDocPicksAnObjectAndStopsAtTheLateBoundRead()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                Dim id As Guid = s.Doc.Objects.AddPoint(New Point3d(1, 2, 3))
                p.LastActive = New Last()
                ' Refreshing is set True first, so a True afterwards shows that the command
                ' switched it on again after switching it off.
                p.IsRefreshing = True
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    Dim r As Result = s.Run("nameobjectsindoc", New String() {id.ToString()})
                    ' The run fails with an ArgumentException. The scripted id was still read, and
                    ' the plug-in was resumed and the panel switched on before the failing read.
                    Assert.Equal(Result.Failure, r)
                    Assert.IsType(Of ArgumentException)(s.LastException)
                    Assert.Equal(0, Rhino.Input.InputScript.Count)
                    Assert.True(String.IsNullOrEmpty(s.Doc.Objects.FindId(id).Attributes.Name))
                    Assert.True(p.IsRefreshing)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A cancelled pick ends NameObjectsInDoc with Cancel and switches the refresh it switched off
    ' on again.
    <Fact>
    Public Sub NameObjectsInDocCancelledAtItsPickSwitchesTheRefreshOnAgain()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.IsRefreshing = True
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    Assert.Equal(Result.Cancel, s.Run("nameobjectsindoc", New String() {}))
                    ' A Nothing LastException shows that Cancel came from the command's own
                    ' result.
                    Assert.Null(s.LastException)
                    Assert.True(p.IsRefreshing)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The slices are taken across the last's bottom centre line, on a copy of it: the copy is
    ' reversed, the last's own curve is not. The stand-in cuts nothing from the last's brep, so
    ' every slice is empty and nothing is added.
    <Fact>
    Public Sub RenderComponentsSlicesTheLastAlongACopyOfItsCentreLine()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                ' The centre line runs from (0, 0, 0) to (250, 0, 20) and lies inside the box
                ' given as the last's brep.
                Dim centre As NurbsCurve = New LineCurve(New Point3d(0, 0, 0), New Point3d(250, 0, 20)).ToNurbsCurve()
                p.LastActive = New Last With {.CLbcxz = centre, .BL = Brep.CreateFromBox(New BoundingBox(0, -40, 0, 250, 40, 60))}
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    Dim count As Integer = s.Doc.Objects.Count
                    Assert.Equal(Result.Success, s.Run("RenderComponents", New String() {}))
                    ' The object count is unchanged, so no slice was added.
                    Assert.Equal(count, s.Doc.Objects.Count)
                    ' The last's own curve still starts at the origin. Had it been reversed, it
                    ' would start at (250, 0, 20).
                    Assert.Equal(New Point3d(0, 0, 0), p.LastActive.CLbcxz.PointAtStart)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The orthotic count is checked before the last is read: with none to read, the command
    ' only tells so.
    <Fact>
    Public Sub RenderComponentsWithAnInvalidOrthoticCountStopsBeforeTheLast()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(True)
                ' With LastActive set to Nothing, any read of the last would throw. The Nothing
                ' LastException below shows the command stopped before such a read.
                p.LastActive = Nothing
                OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("RenderComponents", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.Null(s.LastException)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The support plate is drawn from the curve named as the shoe's shank: without one the command
    ' only tells so; with one it goes on to offset the plate's outline, which the stand-in cannot
    ' do, so it fails there and nothing is added.
    <Fact>
    Public Sub MakeComponentBuildsOnTheNamedShankCurveOnly()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                p.LicenceType = "Shoemaker"
                p.LastActive = New Last()
                ' The support plate is given a boundary offset of 2, a gap of 1 and a thickness of
                ' 3.
                p.BottomActive = New Bottom With {.SupportPlateBoundaryOffset = 2, .SupportPlateGap = 1, .SupportPlateThickness = 3}
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    Dim shank As NurbsCurve = New LineCurve(New Point3d(0, 0, 0), New Point3d(100, 10, 0)).ToNurbsCurve()
                    ' The curve is added without a name, so the first run finds no shank.
                    s.Doc.Objects.AddCurve(shank)
                    ' The count is taken after the unnamed curve is added; the one extra object
                    ' expected at the end is the named curve added below.
                    Dim count As Integer = s.Doc.Objects.Count
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("MakeComponent", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.False(p.IsSuspended)
                    ' Even on this early failure, the command has resumed the plug-in and switched
                    ' the panel on.
                    Assert.True(panel.Parent.Enabled)

                    ' The same curve is added again, this time under the name the command looks
                    ' for.
                    s.Doc.Objects.AddCurve(shank, New Rhino.DocObjects.ObjectAttributes With {.Name = "ShoeShanksUV"})
                    shown = Closing(Sub() r = s.Run("MakeComponent", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Empty(MessageBoxes(shown))
                    Assert.IsType(Of NullReferenceException)(s.LastException)
                    ' Only the named curve was added, so the failing command added nothing.
                    Assert.Equal(count + 1, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The default login with a last stops the command before anything is set.
    <Fact>
    Public Sub MakeComponentWithTheDefaultLoginAndALastStopsAtOnce()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                p.LicenceType = ""
                ' The last's credit flag is left at its default here, while the next test sets it
                ' to True.
                p.LastActive = New Last()
                p.IsSuspended = True
                Dim r As Result
                Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("MakeComponent", New String() {}))
                Assert.Equal(Result.Success, r)
                Assert.Empty(shown)
                ' The plug-in is still suspended, so the command stopped before it set anything.
                ' No panel is opened in this test.
                Assert.True(p.IsSuspended)
            End Sub)
    End Sub

    <Fact>
    Public Sub MakeComponentWithTheDefaultLoginGoesOnOnceTheCreditIsUsed()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Editing(False)
                p.LicenceType = ""
                ' MorphCreditUsed is True, and this alone differs from the test above, so it is
                ' what lets the command go past that stop.
                p.LastActive = New Last() With {.MorphCreditUsed = True}
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    ' The result is not checked here. Closing only closes any window the command
                    ' opens, so that the run ends.
                    Closing(Sub() s.Run("MakeComponent", New String() {}))
                    Assert.False(p.IsSuspended)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

End Class
