Imports BrariRex.BrariRex
Imports Rhino.Commands

' The tests share one loaded plug-in and its document, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' The start: the host loads the plug-in, registers its panel and creates its commands; a command
' run from the start stops at the licence check, which the licence stand-in always refuses.
<Collection("UI")>
Public Class PlugInTests

    Private Shared Function Session() As HostSession
        Return HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
    End Function

    <Fact>
    Public Sub PlugInLoadsThroughTheHostAndRegistersItsPanelAndCommands()
        Dim s As HostSession = Session()
        Assert.Equal(Rhino.PlugIns.LoadReturnCode.Success, s.LoadResult)
        Assert.Same(s.PlugIn, BrariRexPlugIn.Instance)
        Assert.Contains(BrariRexPanel.PanelId, Rhino.UI.Panels.GetRegisteredPanelIds())
        Assert.Contains(s.Commands, Function(c) TypeOf c Is SampleVBPanel.OpenPanel)
        Assert.Contains(s.Commands, Function(c) TypeOf c Is CreateUpperBodies)
    End Sub

    <Fact>
    Public Sub CommandRunFromTheStartStopsAtTheRefusedLicence()
        Dim s As HostSession = Session()
        Dim was As IO.TextWriter = Console.Out
        Dim out As New IO.StringWriter()
        Console.SetOut(out)
        Try
            Assert.Equal(Result.Failure, s.Run("OpenPanel", New String() {}))
            Assert.False(BrariRexPlugIn.Instance.CheckLicense())
        Finally
            Console.SetOut(was)
        End Try
        Assert.Contains(PrivatebravoTorFunctionality.NotValidatedLicenseText, out.ToString())
        Assert.False(Rhino.UI.Panels.IsPanelVisible(BrariRexPanel.PanelId))
        Assert.False(BrariRexPlugIn.Instance.IsLicenseValid)
        ' Each check asks the licence service again and writes its log, then starts a new one.
        Assert.Equal(2, out.ToString().Split({"Activation:"}, StringSplitOptions.None).Length - 1)
    End Sub

End Class
