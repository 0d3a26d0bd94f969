Imports BrariRex.BrariRex
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.UI

' CopyObjectToMultiplePoints saves the points picked, until the picks are cancelled, as
' the document settings' support points, and reads the second of them for the bottom's place.
<Collection("UI")>
Public Class SupportPointsTests
    <Fact>
    Public Sub CopyObjectToMultiplePointsSavesThePicksItPlacesBy()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Panels.ClosePanel(BrariRexPanel.PanelId)
                Try
                    Assert.Equal(Result.Success, s.Run("OpenPanel", New String() {}))
                    FitCommands.myMessageBoxText = Nothing
                    Assert.Equal(Result.Success, s.Run("CopyObjectToMultiplePoints", {"1,2,3", "4,5,6", "cancel"}))
                    Assert.Equal({New Vector3d(1, 2, 3), New Vector3d(4, 5, 6)}, BrariRexPlugIn.Instance.CurrentDocumentSettings.SupportSavedPoints.ToArray())
                    Assert.StartsWith("at start of sub", FitCommands.myMessageBoxText)
                    ' A new run saves its own picks; with one there is no second to read.
                    Assert.Equal(Result.Failure, s.Run("CopyObjectToMultiplePoints", {"7,8,9", "cancel"}))
                    Assert.IsType(Of ArgumentOutOfRangeException)(s.LastException)
                    Assert.Equal({New Vector3d(7, 8, 9)}, BrariRexPlugIn.Instance.CurrentDocumentSettings.SupportSavedPoints.ToArray())
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
End Class
