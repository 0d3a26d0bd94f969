Imports BrariRex.BrariRex
Imports Rhino
Imports Rhino.Geometry

' The insert's sandal body, its finishing steps (the profile and section
' drawings of Insert.DrawDimensions-22, which ApplyOptions runs) and its check. The main form's build reaches
' them only past the values it puts back and the parts it joins, both sized by the hidden tables
' (zero here), so they are run on the insert itself, as the build would.
<Collection("UI")>
Public Class InsertSandalTests
    Implements IDisposable

    Private ReadOnly _foot As Foot = BrariRexPlugIn.Instance?.ForefootActive

    Public Sub Dispose() Implements IDisposable.Dispose
        If BrariRexPlugIn.Instance IsNot Nothing Then BrariRexPlugIn.Instance.ForefootActive = _foot
    End Sub

    ' A station's section: a curve across the station plane (x = 0) at the spine's height, with
    ' control points enough for the drawings' indexes.
    Private Shared Function Section() As NurbsCurve
        Dim pts As New List(Of Point3d)
        For i As Integer = 0 To 15
            pts.Add(New Point3d(0, -30 + 4 * i + Math.Sin(i), 5))
        Next
        Return Curve.CreateControlPointCurve(pts, 3).ToNurbsCurve()
    End Function

    Private Shared ReadOnly Stations As String() = {"HContact", "H", "A1", "A2", "A3", "Ml", "Mm", "T"}

    ' An insert with its spine, profiles and the eight stations' planes and sections; the active last
    ' with its bottom centre line and bottom; the active foot for the drawings' scale.
    Private Shared Function Designed(s As HostSession) As Insert
        Dim p As BrariRexPlugIn = BrariRexPlugIn.Instance
        p.LastActive = New Last() With {
            .Length = 270,
            .CLb = New Line(New Point3d(0, -10, 0), New Point3d(300, 10, 0)).ToNurbsCurve(),
            .CLbf = New Line(New Point3d(0, 0, 0), New Point3d(300, 0, 0)).ToNurbsCurve(),
            .CHp = New Line(New Point3d(0, 0, 0), New Point3d(0, 0, 50)).ToNurbsCurve(),
            .BLBPatched = Brep.CreateFromSurface(New PlaneSurface(Plane.WorldXY, New Interval(0, 300), New Interval(-50, 50)))}
        p.ForefootActive = New Foot() With {.Length = 260}
        p.CurrentDocumentSettings = New DocumentSettings()
        Dim insert As New Insert() With {
            .SpineAnterior = New Line(New Point3d(0, 0, 5), New Point3d(300, 0, 5)).ToNurbsCurve(),
            .HProfileLocalPlane = Plane.WorldZX,
            .HProfileCS = New Line(New Point3d(0, 0, 0), New Point3d(60, 0, 10)).ToNurbsCurve(),
            .TProfileCS = New Line(New Point3d(200, 0, 0), New Point3d(290, 0, 10)).ToNurbsCurve(),
            .SandalBottomProfile = New Line(New Point3d(0, 0, 0), New Point3d(280, 0, 0)).ToNurbsCurve(),
            .SandalTopProfile = New Line(New Point3d(0, 0, 8), New Point3d(280, 0, 6)).ToNurbsCurve(),
            .SandalTop = Brep.CreateFromSurface(New PlaneSurface(New Plane(New Point3d(0, 0, 8), Vector3d.ZAxis), New Interval(0, 300), New Interval(-50, 50)))}
        For Each station As String In Stations
            CallByName(insert, station & "LocalPlane", CallType.Let, New Plane(Point3d.Origin, Vector3d.YAxis, Vector3d.ZAxis))
            CallByName(insert, station & "CS", CallType.Let, Section())
        Next
        p.InsertActive = insert
        Return insert
    End Function

    ' The job: the sandal body starts from the insole's render mesh, which only the host makes (the
    ' stand-in meshes nothing), so the design stops there before it writes any body part.
    <Fact>
    Public Sub SandalBodyDesignStartsFromTheInsolesMesh()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim insert As Insert = Designed(s)
        insert.InsertTop = Brep.CreateFromSurface(New PlaneSurface(Plane.WorldXY, New Interval(0, 280), New Interval(-40, 40)))
        Assert.Throws(Of IndexOutOfRangeException)(Sub() insert.DesignSandalBody(s.Doc, False))
        Assert.Null(insert.SandalSide)
        Assert.Null(insert.SandalBody)
    End Sub

    ' The job: finishing the insert with every option runs the twelve drawings in order, from the
    ' heel and toe profiles to the stations' sections; the Ml section only while the insert is not
    ' included, the sandal's grooves and thicknesses only for a sandal last. The result is a table
    ' value (False here) whatever ran.
    <Fact>
    Public Sub ApplyingEveryOptionDrawsEachStepsDimensions()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim insert As Insert = Designed(s)
        insert.IncludeInsert = True
        Assert.False(insert.ApplyOptions(s.Doc, True))
        Assert.NotNull(insert.DArchLength)
        Assert.NotNull(insert.DHContactCSmHeight)
        Assert.NotNull(insert.DHCSmAngle)
        Assert.NotNull(insert.DA1CSlAngle)
        Assert.NotNull(insert.DA2CSmAngle)
        Assert.NotNull(insert.DA3CSlAngle)
        Assert.NotNull(insert.DTCSmAngle)
        Assert.Null(insert.DMlCSmAngle)
        Assert.NotNull(insert.DMmCSlAngle)
        Assert.NotNull(insert.DTCSCenterOffset)
        Assert.Null(insert.DSandalThickness)

        ' The sandal's last steps run too; the last of them stops at the sole's thickness, whose
        ' measuring line the tables size (a point while they read zero).
        insert.IncludeInsert = False
        BrariRexPlugIn.Instance.LastActive.IncludeSandal = True
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() insert.ApplyOptions(s.Doc, True))
        Assert.NotNull(insert.DMlCSmAngle)
        Assert.NotNull(insert.DSandalToeThickness)
    End Sub

    ' Finishing only what is being edited runs the steps whose keys the edited list holds: with
    ' nothing being edited, no step runs.
    <Fact>
    Public Sub ApplyingTheSelectedOptionsRunsNoStepWhenNothingIsEdited()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim insert As Insert = Designed(s)
        BrariRexPlugIn.Instance.CurrentDocumentSettings.ObjectsBeingEdited = New List(Of String)()
        Assert.False(insert.ApplyOptions(s.Doc, False))
        Assert.Null(insert.DArchLength)
        Assert.Null(insert.DTCSCenterOffset)
    End Sub

    ' The centre-offset dimensions run across the sweep where it meets each station's section, and
    ' each is labelled with its stored offset, rounded; the Mm station's is rebuilt only while the
    ' insert is not included.
    <Fact>
    Public Sub CentreOffsetsAreLabelledWithTheirValuesAndMmOnlyWithoutTheInsert()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim insert As Insert = Designed(s)
        insert.A1CSCenterOffset = 2.4
        insert.TCSCenterOffset = 6.6
        insert.MmCSCenterOffset = 3
        insert.IncludeInsert = True
        insert.CreateLinearDimension(s.Doc)
        Assert.Equal("2", insert.DA1CSCenterOffset.Text)
        Assert.Equal("7", insert.DTCSCenterOffset.Text)
        Assert.Null(insert.DMmCSCenterOffset)
        insert.IncludeInsert = False
        insert.CreateLinearDimension(s.Doc)
        Assert.Equal("3", insert.DMmCSCenterOffset.Text)
    End Sub

    ' A section drawn with five medial points (FivePointMedialArchCurves) adds the notch: the
    ' normal and tangent measures and a fourth medial edge; with four points none of them.
    <Fact>
    Public Sub TheNotchIsDrawnOnlyForFiveMedialPoints()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim insert As Insert = Designed(s)
        insert.BuildAlternateProfileGeometry(s.Doc)
        Assert.NotNull(insert.DA1CSm3)
        Assert.Null(insert.DA1CSm4)
        Assert.Null(insert.DA1CSmCPNormal)
        insert.FivePointMedialArchCurves = True
        insert.A1CSmCPNormal = 1.6
        insert.BuildAlternateProfileGeometry(s.Doc)
        Assert.NotNull(insert.DA1CSm4)
        Assert.Equal("2", insert.DA1CSmCPNormal.Text)
        Assert.NotNull(insert.DA1CSmCPTangent)
    End Sub

    ' An angle of zero is first stored as the tables' default angle, then labelled with the whole
    ' number rather than a scaled figure.
    <Fact>
    Public Sub AZeroAngleIsLabelledAsAWholeNumber()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim insert As Insert = Designed(s)
        insert.BuildProfileGeometry(s.Doc)
        Assert.Equal("0", insert.DHCSmAngle.Text)
        Assert.Equal("0", insert.DHCSlAngle.Text)
    End Sub

    ' The sandal's groove annotations are left out for the groove style the tables name (none here
    ' reads empty); another style gets the groove depth, the two grooves' lengths and starts, a
    ' start of zero shown as the whole number.
    <Fact>
    Public Sub GrooveAnnotationsFollowTheGrooveStyle()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim insert As Insert = Designed(s)
        insert.SandalBottomEdgePosterior = New Line(New Point3d(0, 30, 0), New Point3d(40, 30, 0)).ToNurbsCurve()
        insert.SandalBottomEdgeMedialGroove1 = New Line(New Point3d(50, 30, 0), New Point3d(90, 30, 0)).ToNurbsCurve()
        insert.SandalBottomEdgeLateralGroove1 = New Line(New Point3d(60, -30, 0), New Point3d(110, -30, 0)).ToNurbsCurve()
        insert.GrooveDepth = 4.2
        insert.LateralGroove1Start = 12.3
        insert.CreateAnnotationObjects(s.Doc)
        Assert.Null(insert.DGrooveDepth)
        insert.SandalGrooveStyle = "Open"
        insert.CreateAnnotationObjects(s.Doc)
        Assert.Equal("4", insert.DGrooveDepth.Text)
        Assert.Equal("40", insert.DMedialGroove1Length.Text)
        Assert.Equal("50", insert.DLateralGroove1Length.Text)
        Assert.Equal("0", insert.DMedialGroove1Start.Text)
        Assert.Equal("12", insert.DLateralGroove1Start.Text)
    End Sub

    ' The thickness dimensions measure between the sandal's bottom and top profiles: the toe's at
    ' their ends, labelled with its stored thickness, then the sole's on a line at the Mm station
    ' that the tables size (a point while they read zero, which meets neither profile). The
    ' insert's check before it is saved is a table value (False here).
    <Fact>
    Public Sub TheToeThicknessIsLabelledAndTheCheckReadsTheTables()
        Dim s As HostSession = BehindTheLicence.Session()
        Dim insert As Insert = Designed(s)
        insert.SandalToeThickness = 5.8
        insert.SandalThickness = 8.2
        Assert.Throws(Of ArgumentOutOfRangeException)(Sub() insert.CreateCurveObjects(s.Doc))
        Assert.Equal("6", insert.DSandalToeThickness.Text)
        Assert.Null(insert.DSandalThickness)
        Assert.False(insert.CheckObjectProperties(s.Doc, True))
    End Sub
End Class
