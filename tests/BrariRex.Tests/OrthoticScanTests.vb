Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.UI

' MakeOrthotic reads the scan that the program keeps.
<Collection("UI")>
Public Class OrthoticScanTests

    ' Without a scan MakeOrthotic gives its message. The import takes the host's newest object as
    ' the scan and keeps its id on the foot (then it stops on the settings' foot attributes, unset
    ' here); MakeOrthotic reads that id, goes past its scan check and, the last being SubD, runs the
    ' plug-in's rebuild (MainForm.RunBrariRexBuild) before it builds anything. The rebuild refreshes
    ' the bottom's curves from the last; with no bottom loaded it stops there. (With a bottom, its
    ' table-keyed thickness scaling never ends while the hidden tables are empty.)
    <Fact>
    Public Sub MakeOrthoticReadsTheScanTheImportKept()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        BehindTheLicence.Run(
            Sub()
                p.LastActive = New Last() With {.MorphCreditUsed = True, .MakeSubD = True}
                p.InsertActive = New Insert()
                p.BottomActive = Nothing
                p.ForefootActive = New Foot()
                ShownWindows.OpenedPanel()
                Try
                    Dim r As Result
                    Assert.Single(ShownWindows.MessageBoxes(ShownWindows.Closing(Sub() r = s.Run("MakeOrthotic", New String() {}))))
                    Assert.Equal(Result.Success, r)
                    Dim scanId As Guid = s.Doc.Objects.AddMesh(New Mesh())
                    Assert.Throws(Of MissingMemberException)(Sub() p.ForefootActive.ImportScanFile(s.Doc, "scan.stl"))
                    Assert.Equal(scanId, p.ForefootActive.FootID)
                    Assert.Equal(Result.Failure, s.Run("MakeOrthotic", New String() {}))
                    Assert.IsType(Of NullReferenceException)(s.LastException)
                    Assert.Contains("MainForm.RunBrariRexBuild", s.LastException.StackTrace)
                    Assert.Equal(1, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

End Class
