Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' Joints, pins and the parts of a shoe: the work each command does behind its licence check, run
' through the host session, and the rules those commands hold.
<Collection("UI")>
Public Class Part42Tests

    Private Shared Function Box(x0 As Double, y0 As Double, z0 As Double, x1 As Double, y1 As Double, z1 As Double) As Brep
        Return Brep.CreateFromBox(New BoundingBox(New Point3d(x0, y0, z0), New Point3d(x1, y1, z1)))
    End Function

    ' The last is trimmed at the toe, the front part is stored, run through the scripts and
    ' taken back; with the hidden tables at zero the toe lies at no number (0 / 0), so no edge
    ' of the part lies before it and the chamfer finds no pair of edges.
    <Fact>
    Public Sub CreateShoeTreeStoresTheTrimmedToeAndLooksForItsFrontEdges()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings() With {.LastAttributes = New ObjectAttributes()}
                Dim l As New Last()
                l.BL = Box(-10, -40, 0, 250, 40, 80)
                l.CBL = New LineCurve(New Point3d(0, 0, 0), New Point3d(250, 0, 0)).ToNurbsCurve()
                l.CCL = New LineCurve(New Point3d(100, -10, 0), New Point3d(100, 10, 0)).ToNurbsCurve()
                l.Length = 250
                p.LastActive = l
                OpenedPanel()
                Try
                    Assert.Equal(Result.Failure, s.Run("CreateShoeTree", New String() {"12", "3"}))
                    Assert.IsType(Of ArgumentOutOfRangeException)(s.LastException)
                    Assert.Equal(0, s.Doc.Objects.Count)
                    Assert.NotNull(l.BL)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A locked document stops the command before it reads the last.
    <Fact>
    Public Sub CreateShoeTreeStopsOnALockedDocument()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings() With {.CurrentlyEditing = True}
                p.LastActive = Nothing
                OpenedPanel()
                Try
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("CreateShoeTree", New String() {}))
                    Assert.Equal(Result.Failure, r)
                    Assert.Null(s.LastException)
                    Assert.Single(MessageBoxes(shown))
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
    ' A bottom with no top-piece thickness (the hidden table's zero) shows its message and ends
    ' as a success before any cut.
    <Fact>
    Public Sub CreateTopPieceWithoutAThicknessOnlySaysSo()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                p.BottomActive = New Bottom()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    Dim r As Result
                    Dim shown As List(Of Shown) = Closing(Sub() r = s.Run("CreateTopPiece", New String() {}))
                    Assert.Equal(Result.Success, r)
                    Assert.Single(MessageBoxes(shown))
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' With a thickness the sole is cut by a box swept along X. An edge counts as a bottom edge
    ' only below the piece's lowest Z plus the table's tolerance (zero here), so none does and the
    ' outline finds no first edge; the cut's helper objects are gone from the document.
    <Fact>
    Public Sub CreateTopPieceCutsTheSoleAndLooksForItsBottomEdges()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                p.BottomActive = New Bottom() With {.TopPieceThickness = 6, .SoleBottom = Box(0, -30, -10, 80, 30, 0)}
                OpenedPanel()
                Try
                    Assert.Equal(Result.Failure, s.Run("CreateTopPiece", New String() {}))
                    Assert.IsType(Of ArgumentOutOfRangeException)(s.LastException)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub
End Class
