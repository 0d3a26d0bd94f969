Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.UI

' Issue 48: the new document's settings give each part's attributes the layer declared in the
' same place (LastAttributes LayerLast, ... SupportAttributes LayerBottom, ...); the mock-up is
' added with the support's, so it lands on the bottom's layer.
<Collection("UI")>
Public Class Issue48AttributesTests
    <Fact>
    Public Sub CreateMockupAddsItsPieceOnTheBottomsLayer()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.LastActive = Part42Tests.MockupLast(True)
                p.BottomActive = New Bottom() With {.IncludeBottom = True, .BodyMain = Part42Tests.Box(0, -40, -20, 250, 40, 0)}
                p.LicenceType = "Pro" : p.CurrentDocumentSettings.CurrentlyEditing = False
                Try
                    Assert.Equal(Result.Success, s.Run("OpenPanel", New String() {}))
                    Assert.Equal(Result.Success, s.Run("CreateMockup", New String() {}))
                    Assert.Equal(p.CurrentDocumentSettings.LayerBottom.Index, s.Doc.Objects.Single().Attributes.LayerIndex)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
End Class
