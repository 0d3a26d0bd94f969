Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.UI

' CreateMetPad's job from the start.
<Collection("UI")>
Public Class CreateMetPadTests
    ' The plug-in works in the view its settings name first (PopulatePerspectiveView); the settings
    ' hold the host's views from their making, Top first. CreateMetPad names that view and turns it
    ' to plan, then asks for the pad's point; with no answer the pick is cancelled and so is the
    ' command.
    <Fact>
    Public Sub CreateMetPadWorksInTheFirstViewOfTheSettings()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.Settings = New PlugInSettings()
                p.CurrentDocumentSettings = New DocumentSettings()
                p.InsertActive = New Insert()
                OpenedPanel()
                Try
                    Assert.Equal(Result.Cancel, s.Run("CreateMetPad", New String() {}))
                    Assert.Null(s.LastException)
                    Assert.Same(s.Doc.Views.Find("Top", False), p.CreateMetPadView)
                    Assert.True(s.Doc.NamedViews.FindByName("CreateMetPadView") >= 0)
                Finally
                    s.Doc.Views.Find("Top", False).Maximized = False
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
End Class
