Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.UI

' The values the jobs read, from the member the program sets.
<Collection("UI")>
Public Class ValuesSetByTheProgramTests
    ' FlattenSole's gate compares the licence type, as its twins do: under the tables' edition text
    ' (empty) a last without geometry ends it at once; under another edition, which the licence
    ' check gives, it flattens the bottom's sole (a box here: the stand-in builds none) to z 0.
    <Fact>
    Public Sub FlattenSoleGatesOnTheLicenceType()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                p.LastActive = New Last()
                p.BottomActive = New Bottom With {.SoleBottom = Brep.CreateFromBox(New BoundingBox(New Point3d(0, 0, 2), New Point3d(10, 5, 7)))}
                OpenedPanel()
                Try
                    p.LicenceType = ""
                    Assert.Equal(Result.Success, s.Run("FlattenSole"))
                    Assert.Empty(s.Doc.Objects)
                    p.LicenceType = "Trial"
                    Assert.Equal(Result.Success, s.Run("FlattenSole"))
                    Dim flat As BoundingBox = s.Doc.Objects.Single().Geometry.GetBoundingBox(True)
                    Assert.Equal(0.0, flat.Max.Z)
                    Assert.Equal(10.0, flat.Max.X)
                Finally
                    p.LicenceType = Nothing
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
End Class
