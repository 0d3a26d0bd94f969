Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Input

' Commands A to E (second part), run by the host behind the licence check: what each does after
' it. With the hidden table's zeros the option prompt takes only 0 (its limits are 0 and 0), so the
' bottom type is always set from the table's first entry and the knot prompt follows. The panel's
' state is set from the table too (0: disabled), so these runs start with it enabled.
<Collection("UI")>
Public Class CommandsA2Tests

    Private Shared Function Setup() As HostSession
        Dim s As HostSession = CommandsATests.Setup()
        Dim bottom As Bottom = BrariRexPlugIn.Instance.BottomActive
        bottom.BottomTypeByNumber = 9
        bottom.BackEdgeShapeByNumber = 5
        bottom.IncludeBottom = True
        Return s
    End Function

    <Fact>
    Public Sub ChangeComponentParameterizationSetsTheBottomsTypeFlagAndBackEdge()
        Dim s As HostSession = Setup()
        Dim bottom As Bottom = BrariRexPlugIn.Instance.BottomActive
        Assert.Equal(Result.Success, CommandsATests.RunBehindFrom(s, True, "ChangeComponentParameterization", "0", "0"))
        Assert.Equal(0, InputScript.Count)
        Assert.Equal(0.0, bottom.BottomTypeByNumber)
        Assert.False(bottom.IncludeBottom)
        Assert.Equal(0.0, bottom.BackEdgeShapeByNumber)
        Assert.False(BrariRexPlugIn.Instance.IsSuspended)
        Assert.False(CommandsATests.PanelEnabled)
        Assert.Empty(CommandsATests.Shown)
    End Sub

    <Fact>
    Public Sub ChangeComponentParameterizationWithAnotherLicenceTypeChangesNothing()
        Dim s As HostSession = Setup()
        Dim bottom As Bottom = BrariRexPlugIn.Instance.BottomActive
        BrariRexPlugIn.Instance.LicenceType = "Pro"
        Assert.Equal(Result.Success, CommandsATests.RunBehindFrom(s, True, "ChangeComponentParameterization", "0", "0"))
        Assert.Equal(2, InputScript.Count)
        Assert.Equal(9.0, bottom.BottomTypeByNumber)
        Assert.True(bottom.IncludeBottom)
        Assert.True(BrariRexPlugIn.Instance.IsSuspended)
        Assert.True(CommandsATests.PanelEnabled)
    End Sub

    ' The pending edit's result comes from the hidden table too (0: Success).
    <Fact>
    Public Sub ChangeComponentParameterizationStopsAtAPendingEditWithAMessage()
        Dim s As HostSession = Setup()
        Dim bottom As Bottom = BrariRexPlugIn.Instance.BottomActive
        BrariRexPlugIn.Instance.CurrentDocumentSettings.CurrentlyEditing = True
        Assert.Equal(Result.Success, CommandsATests.RunBehindFrom(s, True, "ChangeComponentParameterization", "0", "0"))
        Assert.Equal(2, InputScript.Count)
        Assert.Single(CommandsATests.Shown)
        Assert.Equal(9.0, bottom.BottomTypeByNumber)
        Assert.False(BrariRexPlugIn.Instance.IsSuspended)
        Assert.False(CommandsATests.PanelEnabled)
    End Sub

    ' A knot value outside the accepted ones shows a message and returns, keeping the type and
    ' flag already applied and the back edge as it was.
    <Fact>
    Public Sub ChangeComponentParameterizationRejectsAnOtherKnotValueAfterSettingTheType()
        Dim s As HostSession = Setup()
        Dim bottom As Bottom = BrariRexPlugIn.Instance.BottomActive
        Assert.Equal(Result.Success, CommandsATests.RunBehindFrom(s, True, "ChangeComponentParameterization", "0", "2"))
        Assert.Single(CommandsATests.Shown)
        Assert.Equal(0.0, bottom.BottomTypeByNumber)
        Assert.False(bottom.IncludeBottom)
        Assert.Equal(5.0, bottom.BackEdgeShapeByNumber)
    End Sub

End Class
