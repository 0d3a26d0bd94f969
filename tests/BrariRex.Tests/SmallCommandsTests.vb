Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry

' The small commands, each created by the host and run from the start: the licence stand-in always
' refuses, so each stops at its licence check, before any prompt, state change or document edit.
<Collection("UI")>
Public Class SmallCommandsTests

    Private Shared Function Session() As HostSession
        Return HostSession.Load(GetType(BrariRexPlugIn).Assembly.Location)
    End Function

    Private Shared Sub StopsAtTheLicence(name As String, Optional refused As Result = Result.Failure)
        Dim s As HostSession = Session()
        Assert.NotNull(s.FindCommand(name))
        Rhino.Input.InputScript.Load(New String() {"1", "2"})
        Assert.Equal(refused, s.Run(name))
        Assert.Null(s.LastException)
        Assert.Equal(2, Rhino.Input.InputScript.Count)
        Assert.Equal(0, s.Doc.Objects.Count)
        Assert.False(BrariRexPlugIn.Instance.CheckLicense())
    End Sub

    <Fact>
    Public Sub MeasureLastStopsAtTheLicence()
        StopsAtTheLicence("SolnetiaMeasureLast")
    End Sub

    <Fact>
    Public Sub SqueezeStopsAtTheLicence()
        StopsAtTheLicence("Squeeze")
    End Sub

    <Fact>
    Public Sub SnapCurvesStopsAtTheLicence()
        StopsAtTheLicence("SnapCurves")
    End Sub

    <Fact>
    Public Sub BatchGradeStopsAtTheLicence()
        ' BatchGrade returns its refusal from the hidden number table.
        StopsAtTheLicence("BatchGrade", CType(DataTables.GetInt(1), Result))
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

    <Fact>
    Public Sub DrawSheetFillsTheGuideCurvesFromTheirPointsAndReturnsNothing()
        Dim last As Last = SheetLast()
        Assert.Null(last.DrawSheet(RhinoDoc.Create("")))
        Assert.Equal(New Point3d(1, 2, 0), last.GuideCurve1.PointAtStart)
        Assert.Equal(New Point3d(7, 2, 0), last.GuideCurve1.PointAtEnd)
        Assert.Equal(New Point3d(3, 9, 0), last.GuideCurve2.PointAtStart)
        Assert.Equal(New Point3d(3, 1, 0), last.GuideCurve2.PointAtEnd)
        Assert.NotNull(last.BoundaryCurve)
        Assert.NotNull(last.Dimension1)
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

    <Fact>
    Public Sub DrawSheetNeverLeavesTheRadiusDimensionsEmpty()
        Dim last As Last = SheetLast()
        last.DrawSheet(RhinoDoc.Create(""))
        Assert.NotNull(last.RadiusDimension4)
        Assert.NotNull(last.RadiusDimension5)
    End Sub

End Class
