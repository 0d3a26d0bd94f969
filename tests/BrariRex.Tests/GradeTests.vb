Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' Grading (GradeFootwear, its form GradeFootwearForm, GradeLast), behind the licence
' check.
<Collection("UI")>
Public Class GradeTests
    Implements IDisposable

    ' The plug-in is shared by every test: what these tests change on it is put back after each.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LicenceType = Nothing
        p.ClippingPlaneEnabled = False
        p.ClippingPlaneOnEdit = False
        p.PositiveClippingPlane = False
        p.TrackBarClippingPlaneValue = 0
        p.IsSuspended = False
        p.CurrentDocumentSettings = New DocumentSettings()
    End Sub

    Private Shared Function Prepared(Optional editing As Boolean = False) As BrariRexPlugIn
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings = New DocumentSettings With {.CurrentlyEditing = editing}
        p.LastActive = New Last()
        p.InsertActive = New Insert()
        p.IsSuspended = True
        Return p
    End Function

    ' The command stores the document for the grading form, disables the panel and builds the form;
    ' the form's fonts take their sizes from the hidden table, which reads zero here, so building it
    ' stops at its first font. GradeLast runs the same command. A restricted licence is told and
    ' builds nothing.
    <Fact>
    Public Sub GradeFootwearAndGradeLastBuildTheGradingForm()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Prepared()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.Doc = Nothing
                    Assert.Equal(Result.Failure, s.Run("GradeFootwear", New String() {}))
                    Assert.IsType(Of ArgumentException)(s.LastException)
                    Assert.Contains("GradeFootwearForm.InitializeComponent", s.LastException.StackTrace)
                    Assert.Same(s.Doc, p.Doc)
                    Assert.False(panel.Parent.Enabled)
                    Assert.False(p.IsSuspended)

                    p.Doc = Nothing
                    p.IsSuspended = True
                    Assert.Equal(Result.Failure, s.Run("GradeLast", New String() {}))
                    Assert.Same(s.Doc, p.Doc)
                    Assert.False(p.IsSuspended)

                    p.Doc = Nothing
                    p.CurrentDocumentSettings.CurrentlyEditing = True
                    Dim r As Result
                    Assert.Single(MessageBoxes(Closing(Sub() r = s.Run("GradeFootwear", New String() {}))))
                    Assert.Equal(Result.Cancel, r)
                    Assert.Null(p.Doc)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

End Class
