Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Input

' ChangeLastParameterization, run by the host behind the licence check: the toe style number,
' then True/False for the side, the thong slot, the chop toe, the ankle section (and its shape
' factor only when the ankle section is on), then the style text.
<Collection("UI")>
Public Class LastParameterizationTests

    ' Switching the thong slot on (no licence type) resets its three multipliers from the hidden
    ' table (0) and rebuilds the three sizes from them: width and sagittal distance by the length,
    ' frontal distance by the perpendicular ball width. The plug-in is resumed and the panel's
    ' state is set from the table too (0: disabled), so the run starts with it enabled.
    <Fact>
    Public Sub StoresEachAnswerAndRebuildsTheThongSlotWhenItIsSwitchedOn()
        Dim s As HostSession = CommandsATests.Setup()
        Dim l As Last = BrariRexPlugIn.Instance.LastActive
        l.Length = 250 : l.BallWidthPerp = 90
        l.ThongGrooveWidthMult = 0.02 : l.ThongGrooveWidth = 5
        l.FrontalDistanceFromCentralAxisMult = 0.1 : l.FrontalDistanceFromCentralAxis = 9
        l.SagittalDistanceFromMPJ1SMult = 0.1 : l.SagittalDistanceFromMPJ1S = 25
        Assert.Equal(Result.Success, CommandsATests.RunBehindFrom(s, True, "ChangeLastParameterization", "-1", "True", "True", "True", "True", "True", "Pump"))
        Assert.Equal(0, InputScript.Count)
        Assert.False(BrariRexPlugIn.Instance.IsSuspended)
        Assert.False(CommandsATests.PanelEnabled)
        Assert.Equal(-1.0, l.ToeStyleNumber)
        Assert.True(l.IsLeft)
        Assert.True(l.IncludeThongSlot)
        Assert.True(l.IncludeChopToe)
        Assert.True(l.IncludeAnkleSection)
        Assert.True(l.IncludeShapeFactorAnkleSection)
        Assert.Equal("Pump", l.LastStyle)
        Assert.Equal(0.0, l.ThongGrooveWidthMult)
        Assert.Equal(0.0, l.ThongGrooveWidth)
        Assert.Equal(0.0, l.FrontalDistanceFromCentralAxis)
        Assert.Equal(0.0, l.SagittalDistanceFromMPJ1S)
    End Sub

    ' A slot already on is left as it is, with the ankle section off its shape factor is not
    ' asked, and an empty style answer keeps the style the prompt starts from.
    <Fact>
    Public Sub KeepsAnOpenThongSlotAndSkipsTheShapeFactorWithoutTheAnkleSection()
        Dim s As HostSession = CommandsATests.Setup()
        Dim l As Last = BrariRexPlugIn.Instance.LastActive
        l.IncludeThongSlot = True : l.ThongGrooveWidth = 5 : l.IncludeShapeFactorAnkleSection = True : l.LastStyle = "Boot"
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "ChangeLastParameterization", "0", "False", "True", "False", "False", ""))
        Assert.Equal(0, InputScript.Count)
        Assert.Equal(5.0, l.ThongGrooveWidth)
        Assert.False(l.IncludeAnkleSection)
        Assert.True(l.IncludeShapeFactorAnkleSection)
        Assert.Equal("Boot", l.LastStyle)
    End Sub

    ' A style number outside the accepted set (-1 and the table values, all 0 here) shows the
    ' message and ends with Success before any other prompt.
    <Fact>
    Public Sub RejectsAnUnknownStyleNumber()
        Dim s As HostSession = CommandsATests.Setup()
        Dim l As Last = BrariRexPlugIn.Instance.LastActive
        l.ToeStyleNumber = 5
        Assert.Equal(Result.Success, CommandsATests.RunBehind(s, "ChangeLastParameterization", "3", "True"))
        Assert.Equal(1, InputScript.Count)
        Assert.Single(CommandsATests.Shown)
        Assert.Equal(5.0, l.ToeStyleNumber)
        Assert.False(l.IsLeft)
    End Sub

End Class
