Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Input

' The Change... commands that remained after ChangeComponentParameterization, run by the host
' behind the licence check: what each does after it.
<Collection("UI")>
Public Class ParameterizationTests

    ' ChangeStatus asks True/False for the seed state of the last (toe, body), the insert and the
    ' bottom in turn, and stores each answer as given.
    <Fact>
    Public Sub ChangeStatusStoresEachAnswer()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive.IsBodySeed = True
        p.BottomActive.IsSeed = True
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "ChangeStatus", "True", "False", "True", "False"))
        Assert.Equal(0, InputScript.Count)
        Assert.True(p.LastActive.IsToeSeed)
        Assert.False(p.LastActive.IsBodySeed)
        Assert.True(p.InsertActive.IsSeed)
        Assert.False(p.BottomActive.IsSeed)
        Assert.False(p.IsSuspended)
        Assert.True(CommandsATests.PanelEnabled)
    End Sub

    <Fact>
    Public Sub ChangeStatusStopsAtAPendingEditBeforeAnyPrompt()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings.CurrentlyEditing = True
        p.LastActive.IsToeSeed = True
        Assert.Equal(Result.Failure, CommandsATests.RunBehind(s, "ChangeStatus", "False"))
        Assert.Equal(1, InputScript.Count)
        Assert.Single(CommandsATests.Shown)
        Assert.True(p.LastActive.IsToeSeed)
    End Sub

    ' ChangeInsertParameterization asks whether the insert is included and, only when it is, for the
    ' insert's two arch options; then for the last's trim by the insert surface.
    <Fact>
    Public Sub ChangeInsertParameterizationStoresEachAnswer()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.InsertActive.FivePointMedialArchCurves = True
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "ChangeInsertParameterization", "True", "True", "False", "True"))
        Assert.Equal(0, InputScript.Count)
        Assert.True(p.InsertActive.IncludeInsert)
        Assert.True(p.InsertActive.ArchHeightAsRatioOfArchLength)
        Assert.False(p.InsertActive.FivePointMedialArchCurves)
        Assert.True(p.LastActive.TrimLastByInsertSurface)
        Assert.False(p.IsSuspended)
        Assert.True(CommandsATests.PanelEnabled)
    End Sub

    <Fact>
    Public Sub ChangeInsertParameterizationStopsWhenTheInsertIsLeftOut()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.InsertActive.IncludeInsert = True
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "ChangeInsertParameterization", "False", "True", "True", "True"))
        Assert.Equal(3, InputScript.Count)
        Assert.False(p.InsertActive.IncludeInsert)
        Assert.False(p.InsertActive.ArchHeightAsRatioOfArchLength)
        Assert.False(p.LastActive.TrimLastByInsertSurface)
    End Sub

End Class
