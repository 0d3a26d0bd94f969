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

    ' Enter takes the default (the first option, True); a cancelled prompt stores False.
    <Fact>
    Public Sub ChangeStatusTakesTrueOnEnterAndFalseOnCancel()
        Dim s As HostSession = CommandsATests.Setup()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.InsertActive.IsSeed = True
        p.BottomActive.IsSeed = True
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "ChangeStatus", "", ""))
        Assert.True(p.LastActive.IsToeSeed)
        Assert.True(p.LastActive.IsBodySeed)
        Assert.False(p.InsertActive.IsSeed)
        Assert.False(p.BottomActive.IsSeed)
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

End Class
