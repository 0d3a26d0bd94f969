Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Geometry
Imports Rhino.UI

' The small commands: the work each does behind its licence check, run through the host session,
' and the rules of the measurement sheet (Program.vb).
<Collection("UI")>
Public Class SmallCommandsTests

    ' The plug-in's panel, which the commands switch on and off; closed by the caller.
    Private Shared Function OpenedPanel() As BrariRexPanel
        Panels.ClosePanel(BrariRexPanel.PanelId)
        Panels.OpenPanel(BrariRexPanel.PanelId)
        Return BrariRexPlugIn.Instance.m_UserControl
    End Function

    Private Shared Function Named(name As String) As ObjectAttributes
        Return New ObjectAttributes() With {.Name = name}
    End Function

    ' The outline crosses the section plane Y = 0 at (50,0,0) and (-50,0,0); both crossings are
    ' marked. The section of the picked surface is modelling only the CAD system does (the
    ' stand-in gives none), so the command ends reading its first section curve.
    <Fact>
    Public Sub MeasureLastMarksWhereTheOutlineCrossesTheSectionPlane()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    s.Doc.Objects.AddCurve(New PolylineCurve(New Point3d() {New Point3d(-50, -20, 0), New Point3d(50, -20, 0), New Point3d(50, 20, 0), New Point3d(-50, 20, 0), New Point3d(-50, -20, 0)}), Named("outline"))
                    s.Doc.Objects.AddBrep(Brep.CreateFromBox(New BoundingBox(New Point3d(-60, -30, -10), New Point3d(60, 30, 0))), Named("skeleton"))
                    s.Run("MeasureLast", New String() {"outline", "skeleton"})
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Dim marks As List(Of Point3d) = s.Doc.Objects.Where(Function(o) TypeOf o.Geometry Is Point).Select(Function(o) DirectCast(o.Geometry, Point).Location).ToList()
                    Assert.Equal(2, marks.Count)
                    Assert.Contains(marks, Function(m) m.IsValid AndAlso m.DistanceTo(New Point3d(50, 0, 0)) < 0.001)
                    Assert.Contains(marks, Function(m) m.IsValid AndAlso m.DistanceTo(New Point3d(-50, 0, 0)) < 0.001)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Squeeze's work is the resume: the plug-in leaves suspension and the panel is enabled.
    <Fact>
    Public Sub SqueezeResumesThePlugInAndEnablesThePanel()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    Assert.Equal(Result.Success, s.Run("Squeeze", New String() {}))
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' Both snap modes are hidden-table texts (""), so any chosen mode reads as "none chosen" and the
    ' command ends as a success after its option prompt, before the gap prompt and any snap.
    <Fact>
    Public Sub SnapCurvesTakesBothCurvesAndItsModeThenLeavesThemUnchanged()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = False
                    Dim a As Guid = s.Doc.Objects.AddCurve(New LineCurve(New Point3d(0, 0, 0), New Point3d(10, 0, 0)), Named("a"))
                    Dim b As Guid = s.Doc.Objects.AddCurve(New LineCurve(New Point3d(5, 1, 0), New Point3d(5, 10, 0)), Named("b"))
                    Assert.Equal(Result.Success, s.Run("SnapCurves", New String() {"a", "b", "#1", "7"}))
                    Assert.Null(s.LastException)
                    Assert.Equal(1, Rhino.Input.InputScript.Count)
                    Assert.False(p.IsSuspended)
                    Assert.True(panel.Parent.Enabled)
                    Assert.Equal(New Guid() {a, b}, s.Doc.Objects.Select(Function(o) o.Id).ToArray())
                    Assert.Equal(New Point3d(10, 0, 0), DirectCast(s.Doc.Objects.Find(a).Geometry, Curve).PointAtEnd)
                Finally
                    Rhino.Input.InputScript.Load(Nothing)
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' BatchGrade resumes the plug-in and sets the panel's enabled state from the hidden number
    ' table (off), then takes the model and its eleven grading answers. The log line of each size
    ' is sized by the same table, whose stand-in gives no slots, so the first size ends there,
    ' before any graded copy is added.
    <Fact>
    Public Sub BatchGradeTakesTheModelAndTheGradingAnswersAndStopsAtTheFirstSizesLog()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
                p.CurrentDocumentSettings = New DocumentSettings()
                Dim panel As BrariRexPanel = OpenedPanel()
                Try
                    p.IsSuspended = True
                    panel.Parent.Enabled = True
                    Dim box As New BoundingBox(New Point3d(10, 5, 0), New Point3d(100, 50, 30))
                    Dim id As Guid = s.Doc.Objects.AddBrep(Brep.CreateFromBox(box))
                    s.Run("BatchGrade", New String() {id.ToString(), "40", "42", "40", "1", "100", "50", "30", "2", "1", "1", "W", "left over"})
                    Assert.IsType(Of IndexOutOfRangeException)(s.LastException)
                    Assert.Equal(1, Rhino.Input.InputScript.Count)
                    Assert.False(p.IsSuspended)
                    Assert.False(panel.Parent.Enabled)
                    Assert.Equal(1, s.Doc.Objects.Count)
                    Assert.Equal(box.Max, s.Doc.Objects.Find(id).Geometry.GetBoundingBox(True).Max)
                Finally
                    Rhino.Input.InputScript.Load(Nothing)
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A cancelled model pick ends BatchGrade with Cancel, before it asks for a size or adds anything.
    <Fact>
    Public Sub BatchGradeCancelledAtTheModelPickEndsThere()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                BrariRexPlugIn.Instance.CurrentDocumentSettings = New DocumentSettings()
                OpenedPanel()
                Try
                    Assert.Equal(Result.Cancel, s.Run("BatchGrade", New String() {}))
                    Assert.Null(s.LastException)
                    Assert.Equal(0, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' A cancelled size prompt ends BatchGrade with Cancel too, with no size graded or added.
    <Fact>
    Public Sub BatchGradeCancelledAtASizePromptEndsThere()
        Dim s As HostSession = BehindTheLicence.Session()
        BehindTheLicence.Run(
            Sub()
                BrariRexPlugIn.Instance.CurrentDocumentSettings = New DocumentSettings()
                OpenedPanel()
                Try
                    Dim id As Guid = s.Doc.Objects.AddBrep(Brep.CreateFromBox(New BoundingBox(New Point3d(10, 5, 0), New Point3d(100, 50, 30))))
                    Assert.Equal(Result.Cancel, s.Run("BatchGrade", New String() {id.ToString(), "40"}))
                    Assert.Null(s.LastException)
                    Assert.Equal(1, s.Doc.Objects.Count)
                Finally
                    Panels.ClosePanel(BrariRexPanel.PanelId)
                End Try
            End Sub)
    End Sub

    ' The measurement sheet of a last (Program.vb): DrawSheet fills the members and returns Nothing.
    Private Shared Function SheetLast() As Last
        Dim last As New Last()
        Dim pts As Point3d() = {New Point3d(0, 0, 0), New Point3d(10, 0, 0), New Point3d(20, 5, 0), New Point3d(30, 5, 0), New Point3d(40, 0, 0)}
        For Each f As Reflection.FieldInfo In GetType(Last).GetFields().Where(Function(x) x.FieldType Is GetType(NurbsCurve) AndAlso x.Name.StartsWith("Curve"))
            f.SetValue(last, NurbsCurve.Create(False, 3, pts))
        Next
        last.Point1 = New Point3d(1, 2, 0)
        last.Point2 = New Point3d(7, 2, 0)
        last.Point3 = New Point3d(3, 9, 0)
        last.Point4 = New Point3d(3, 1, 0)
        Return last
    End Function

    ' A radius dimension runs from the arc's centre to a point on it: a half circle of radius 10.
    <Fact>
    Public Sub DrawSheetFillsTheGuideCurvesAndTheRadiusDimensionsAndReturnsNothing()
        Dim last As Last = SheetLast()
        last.Curve16 = New Arc(New Point3d(10, 0, 0), New Point3d(0, 10, 0), New Point3d(-10, 0, 0)).ToNurbsCurve()
        Assert.Null(last.DrawSheet(RhinoDoc.Create("")))
        Assert.Equal(10, last.RadiusDimension4.NumericValue, 6)
        Assert.NotNull(last.RadiusDimension5)
        Assert.Equal(New Point3d(1, 2, 0), last.GuideCurve1.PointAtStart)
        Assert.Equal(New Point3d(7, 2, 0), last.GuideCurve1.PointAtEnd)
        Assert.Equal(New Point3d(3, 9, 0), last.GuideCurve2.PointAtStart)
        Assert.Equal(New Point3d(3, 1, 0), last.GuideCurve2.PointAtEnd)
        Assert.NotNull(last.BoundaryCurve)
        Assert.NotNull(last.Dimension1)
    End Sub

    ' The marker's arrow spans the marker length in Y, and its dimension plane runs along Y.
    <Fact>
    Public Sub DrawSheetLaysTheMarkerDimensionAlongY()
        Dim last As Last = SheetLast()
        last.ShowMarker = True
        last.DrawSheet(RhinoDoc.Create(""))
        Assert.Equal(Vector3d.YAxis, last.Dimension33.Plane.XAxis)
    End Sub

    <Fact>
    Public Sub DrawSheetOfAnUnknownTypeKeepsTheTypeDimensionsOfAnEarlierCall()
        Dim last As Last = SheetLast()
        Dim earlier As New LinearDimension()
        last.Dimension21 = earlier
        last.DimensionType = -12345.678
        last.DrawSheet(RhinoDoc.Create(""))
        Assert.Same(earlier, last.Dimension21)
        Assert.Null(last.AngleDimension1)
    End Sub

End Class
