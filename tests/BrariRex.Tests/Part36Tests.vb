Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI
Imports System.Windows.Forms

' Part #36: a new last from the start (NewBuild, NewBuildScriptable and the main form's document
' command), through the host session, behind the licence check.
<Collection("UI")>
Public Class Part36Tests

    ' The document as a template leaves it: each layer the document settings name stands in the
    ' document (nothing in the build creates them; the host's template does).
    Friend Shared Sub WithLayers(s As HostSession, settings As DocumentSettings)
        For Each prop As Reflection.PropertyInfo In GetType(DocumentSettings).GetProperties()
            If prop.PropertyType Is GetType(Layer) Then
                Dim index As Integer = s.Doc.Layers.Add(New Layer() With {.Name = prop.Name})
                prop.SetValue(settings, s.Doc.Layers(index))
            End If
        Next
    End Sub

    ' Runs a command with the panel open and the plug-in's settings and layers in place; returns the
    ' windows it showed (closed), the main form left open is closed too.
    Private Shared OpenedForms As New List(Of MainForm)

    Private Shared Function RunWithPanel(s As HostSession, name As String, Optional answers As String() = Nothing) As List(Of Shown)
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.CurrentDocumentSettings = New DocumentSettings()
        WithLayers(s, p.CurrentDocumentSettings)
        OpenedPanel()
        Try
            Return Closing(Sub() If answers Is Nothing Then s.Run(name) Else s.Run(name, answers))
        Finally
            OpenedForms.Clear()
            For Each f As MainForm In Application.OpenForms.OfType(Of MainForm)().ToList()
                OpenedForms.Add(f)
                f.Close()
            Next
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Function

    ' The job: a new build replaces the plug-in's last, insert and bottom with new ones, keeps a
    ' clone of each as its backup, and opens the main form with the new last's values.
    <Fact>
    Public Sub NewBuildStartsANewLastInsertAndBottom()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.LastActive = New Last() With {.Length = 270}
                Dim oldLast As Last = p.LastActive
                Dim shown As List(Of Shown) = RunWithPanel(s, "NewBuild")
                Assert.Null(s.LastException)
                Assert.NotSame(oldLast, p.LastActive)
                Assert.Equal(0, p.LastActive.Length)
                Assert.NotNull(p.InsertActive)
                Assert.NotNull(p.BottomActive)
                Assert.NotSame(p.LastActive, p.LastActiveBackup)
                Assert.NotSame(p.InsertActive, p.InsertActiveBackup)
                Assert.NotSame(p.BottomActive, p.SupportActiveBackup)
                Dim form As MainForm = Assert.Single(OpenedForms)
                Assert.Equal("0", form._textBox1.Text)
            End Sub)
    End Sub

    ' A plug-in that has already been initialized, with its holders, settings and layers.
    Private Shared Function Ready(s As HostSession) As BrariRexPlugIn
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last()
        p.PopulateClasses()
        p.IsInitialized = True
        p.CurrentDocumentSettings = New DocumentSettings() With {.LastAttributes = New ObjectAttributes()}
        WithLayers(s, p.CurrentDocumentSettings)
        Return p
    End Function

    Private Shared Function RunOnPanel(s As HostSession, name As String, answers As String()) As List(Of Shown)
        OpenedPanel()
        Try
            Return Closing(Sub() s.Run(name, answers))
        Finally
            Panels.ClosePanel(BrariRexPanel.PanelId)
        End Try
    End Function

    ' The scriptable new build takes only the licence types its table names; any other gets a
    ' message and the design stays as it was.
    <Fact>
    Public Sub NewBuildScriptableRefusesAnotherLicenceTypeWithItsMessage()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                Dim last As Last = p.LastActive
                p.LicenceType = "Trial"
                Try
                    Dim shown As List(Of Shown) = RunOnPanel(s, "NewBuildScriptable", New String() {})
                    Assert.Single(MessageBoxes(shown))
                    Assert.Same(last, p.LastActive)
                Finally
                    p.LicenceType = Nothing
                End Try
            End Sub)
    End Sub

    ' Rebuilding the footwear: the last's three insert depths, when one is unset, all take the
    ' depth typed at the prompt; then the build runs and its read-outs reach the panel.
    <Fact>
    Public Sub RebuildFootwearGivesTheThreeInsertDepthsTheTypedDepth()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                p.LastActive.InsertDepthAtToe = 3
                p.LastActive.CLb = New Line(New Point3d(0, 0, 0), New Point3d(260, 0, 0)).ToNurbsCurve()
                RunOnPanel(s, "RebuildFootwear", New String() {"12"})
                Assert.Null(s.LastException)
                Assert.Equal(12, p.LastActive.InsertDepth)
                Assert.Equal(12, p.LastActive.InsertDepthAtHeel)
                Assert.Equal(12, p.LastActive.InsertDepthAtToe)
            End Sub)
    End Sub

    ' Establishing a last needs a last: without one it says so and changes nothing.
    <Fact>
    Public Sub EstablishWithoutALastShowsItsMessage()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                p.LastActive.MorphCreditUsed = False
                Dim shown As List(Of Shown) = RunOnPanel(s, "Establish", New String() {""})
                Assert.Single(MessageBoxes(shown))
                Assert.Null(p.LastActive.BL)
            End Sub)
    End Sub

    ' Establishing on a picked foot body: the body goes into the last's slot that its trim and
    ' ankle flags choose (neither: the plain body), and the last's reference curves are read back
    ' from the document by their ids. Pulling the reference curve onto the base plane is modelling
    ' only the CAD system does (the stand-in gives no curve), so the command ends there.
    <Fact>
    Public Sub EstablishStoresThePickedFootAndReadsTheReferenceCurves()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = Ready(s)
                Dim last As Last = p.LastActive
                last.MorphCreditUsed = True
                Dim foot As Brep = Brep.CreateFromBox(New BoundingBox(New Point3d(0, -40, 0), New Point3d(260, 40, 80)))
                s.Doc.Objects.AddBrep(foot, New ObjectAttributes() With {.Name = "foot"})
                last.CLbID = s.Doc.Objects.AddCurve(New Line(New Point3d(0, 0, 0), New Point3d(250, 0, 0)).ToNurbsCurve())
                last.CLbmID = s.Doc.Objects.AddCurve(New Line(New Point3d(0, -5, 0), New Point3d(240, -5, 0)).ToNurbsCurve())
                last.CLblID = s.Doc.Objects.AddCurve(New Line(New Point3d(0, 10, 0), New Point3d(230, 10, 0)).ToNurbsCurve())
                last.CLbfID = s.Doc.Objects.AddCurve(New Line(New Point3d(0, 5, 0), New Point3d(250, 5, 0)).ToNurbsCurve())
                RunOnPanel(s, "Establish", New String() {"", "foot"})
                Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                Assert.NotNull(last.BL)
                Assert.Null(last.BLIA)
                Assert.Equal(250, last.CLb.GetLength(), 6)
                Assert.Equal(250, last.CLbf.GetLength(), 6)
                Assert.Equal(240, last.CLbm.GetLength(), 6)
                Assert.Equal(230, last.CLbl.GetLength(), 6)
            End Sub)
    End Sub

    ' The orthotics' print preparation is PrintPrepOrthotic's work; where that command is not
    ' registered with the host, it fails without running anything.
    <Fact>
    Public Sub PrintPrepOrthoticsFailsWithoutThePrintPrepOrthoticCommand()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Assert.Equal(Result.Failure, s.Run("PrintPrepOrthotics", New String() {}))
                Assert.Null(s.LastException)
            End Sub)
    End Sub
End Class
