' Grades a footwear last and its flattened insole across a grid of sizes, and writes PDF templates
' for each graded size. GradeFootwear and GradeInsole build the same grid of column and row target
' values, read inclusive column and row ranges from the form's text boxes, and visit each cell in
' those ranges. GradeFootwear rescales the plug-in's shared last, its insole and a picked mesh
' through TransformGeomtries. It remeasures the CBG length, the medial-to-lateral width ratio and
' the instep length after each scale, using UpdateCIG and UpdateCBG, until all three settle.
' GradeInsole scales duplicates of the flattened curves for each cell and passes them to
' OrientationAndSettings, which places them, frames the view and builds capture settings; it then
' labels the view and prints it to PDF under the folder held in ColorBox. The Guid properties keep
' the ids of the curves placed last, so each new placement can remove the previous set first.
Imports BrariRex.BrariRex
Imports System.IO
Imports Rhino
Imports Rhino.Display
Imports Rhino.DocObjects
Imports Rhino.FileIO
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect

Public Class GradeFootwearForm
    ''' <summary>
    ''' Ids of the curves OrientationAndSettings last added to the document. They outlive each call,
    ''' so the next call, or the second pass of GradeInsole, can delete the earlier set before
    ''' adding a new one.
    ''' </summary>
    Private Property BallLineCurveGuid As Guid
    Private Property LastOutlineFlattenedGuid As Guid
    Private Property BackLineCurveGuid As Guid
    Private Property FrontLineCurveGuid As Guid
    Private Property InsoleCurveGuid As Guid

    Private _curveChangedFromOtherParty As Boolean
    ''' <summary>
    ''' Write-only flag; the constructor clears it before the designer controls are created.
    ''' </summary>
    Private WriteOnly Property CurveChangedFromOtherParty As Boolean
        Set(value As Boolean)
            _curveChangedFromOtherParty = value
        End Set
    End Property

    ''' <summary>
    ''' Mesh picked in GradeFootwear. TransformGeomtries moves it together with the last, so it must
    ''' be set before that method runs, and every converged cell adds it to the document at its
    ''' current position.
    ''' </summary>
    Public Property ThirdPartyLast As Mesh

    Public Sub New()
        CurveChangedFromOtherParty = False
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Grades the 3D last cell by cell. Before each column and before each row it shifts all
    ''' tracked geometry. It then loops, rescaling X, Y and Z, until the measured values lie within
    ''' GetDouble(14) of the cell's targets, and places the result in the document. All moves are
    ''' applied in place to the plug-in's shared last, so each cell starts from wherever the
    ''' previous cell left it.
    ''' </summary>
    Private Sub GradeFootwear(sender As Object, e As EventArgs) Handles GradeButton.Click
        Dim CurrentLast As Last = BrariRexPlugIn.Instance.Last
        Dim columns As New List(Of List(Of Double))
        Dim rows As New List(Of List(Of Double))
        Dim multipliers As New List(Of List(Of Double))

        ' Grid of GetInt(59)+1 columns by 13 rows, indexed [column][row]. The X value depends only
        ' on the column. The Y value starts at a column-dependent base on row 0 and adds the fixed
        ' step GetDouble(126) per row, so row r holds base + r·step. The multiplier is that Y
        ' value divided by GetDouble(58) and multiplied by GetDouble(127).
        For ColumnNumber As Integer = 0 To NumericConstants.GetInt(59)
            Dim Col As New List(Of Double)
            Dim rowMultipliers As New List(Of Double)
            Dim multipliersRow As New List(Of Double)
            For RowNumber As Integer = 0 To 12
                Dim XValue As Double = NumericConstants.GetDouble(122) + NumericConstants.GetDouble(123) * ColumnNumber
                Col.Add(XValue)
                Dim YValue As Double
                If RowNumber = 0 Then
                    YValue = NumericConstants.GetDouble(124) + NumericConstants.GetDouble(125) * ColumnNumber
                Else
                    YValue = rowMultipliers(RowNumber - 1) + NumericConstants.GetDouble(126)
                End If
                rowMultipliers.Add(YValue)
                Dim Multiplier As Double = YValue / NumericConstants.GetDouble(58) * NumericConstants.GetDouble(127)
                multipliersRow.Add(Multiplier)
            Next
            columns.Add(Col)
            rows.Add(rowMultipliers)
            multipliers.Add(multipliersRow)
        Next

        ' The picked object must be a mesh. Anything else leaves ThirdPartyLast as Nothing, and
        ' grading ends here before anything is moved.
        Dim ThirdPartyGuid As Guid = Util.AddCommandLineString(BrariRexPlugIn.Instance.Doc, StringTable.GetString(60042))
        ThirdPartyLast = TryCast(BrariRexPlugIn.Instance.Doc.Objects.FindId(ThirdPartyGuid).Geometry, Mesh)
        If ThirdPartyLast Is Nothing Then Exit Sub
        ' The four boxes give inclusive column and row ranges that are used directly as grid
        ' indices. CInt throws on text that is not a number, and a value outside the grid throws
        ' when the grid is indexed. The side and insole radio buttons fill WidthBox and HeightBox,
        ' so they preset the column range.
        Dim FromColumn As Integer = CInt(WidthBox.Text)
        Dim ToColumn As Integer = CInt(HeightBox.Text)
        Dim FromRow As Integer = CInt(InsoleNameBox.Text)
        Dim ToRow As Integer = CInt(LengthBox.Text)
        Dim Breps As New List(Of Brep)

        Dim ColumnValue, RowValue, MultiplierValue As Double
        Dim CurrentGirth, CurrentWidth, CurrentLength As Double
        Dim Converged As Boolean

        ' The shifts before every column and every row move the shared geometry on, so each
        ' converged cell is added to the document at a different place from the one before.
        For ColumnNumber As Integer = FromColumn To ToColumn
            Dim xform As Transform = Transform.Translation(New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(216), NumericConstants.GetDouble(13)))
            TransformGeomtries(xform)
            For RowNumber As Integer = FromRow To ToRow
                xform = Transform.Translation(New Vector3d(NumericConstants.GetDouble(217), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13)))
                TransformGeomtries(xform)
                ' Judged by what each value is compared with in the convergence test: ColumnValue
                ' is the target CBG length, MultiplierValue the target width ratio and RowValue
                ' the target instep length.
                ColumnValue = columns(ColumnNumber)(RowNumber)
                RowValue = rows(ColumnNumber)(RowNumber)
                MultiplierValue = multipliers(ColumnNumber)(RowNumber)

                ' Each pass scales one axis at a time toward its target, but each scale also
                ' changes the other two measurements, which is why passes repeat. For example, a
                ' CBG length of 240 against a target of 250 gives an X factor of 250/240 ≈ 1.042,
                ' after which the width ratio is measured on the stretched geometry.
                Dim Attempts As Integer = 0
                Do
                    CurrentGirth = BrariRexPlugIn.Instance.Last.CBG.GetLength()
                    xform = Transform.Scale(Plane.WorldXY, ColumnValue / CurrentGirth, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21))
                    TransformGeomtries(xform)
                    ' Width is the medial-to-lateral Y gap divided by WidthLine's length; a gap of
                    ' 38 over a line of 100 gives 0.38. WidthLine is not among the geometries
                    ' TransformGeomtries transforms.
                    CurrentWidth = (BrariRexPlugIn.Instance.Last.MedialPoint.Y - BrariRexPlugIn.Instance.Last.LateralPoint.Y) / CurrentLast.WidthLine.Length
                    xform = Transform.Scale(Plane.WorldXY, NumericConstants.GetDouble(21), MultiplierValue / CurrentWidth, NumericConstants.GetDouble(21))
                    TransformGeomtries(xform)
                    UpdateCIG()
                    CurrentLength = BrariRexPlugIn.Instance.Last.InstepCurve.GetLength()
                    ' Z is scaled by the length ratio raised to the power GetDouble(58), unlike
                    ' the plain ratios used for X and Y.
                    xform = Transform.Scale(Plane.WorldXY, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21), Math.Pow(RowValue / CurrentLength, NumericConstants.GetDouble(58)))
                    TransformGeomtries(xform)
                    ' All three measurements are taken again after the Z scale, so the convergence
                    ' test judges the geometry as it now stands rather than values read before the
                    ' last scale.
                    CurrentGirth = BrariRexPlugIn.Instance.Last.CBG.GetLength()
                    CurrentWidth = (BrariRexPlugIn.Instance.Last.MedialPoint.Y - BrariRexPlugIn.Instance.Last.LateralPoint.Y) / CurrentLast.WidthLine.Length
                    UpdateCIG()
                    CurrentLength = BrariRexPlugIn.Instance.Last.InstepCurve.GetLength()
                    UpdateCBG()
                    ' Each difference must be below GetDouble(14). VB's And evaluates all three
                    ' comparisons, and a miss on any one of them sends the loop round again.
                    Converged = Math.Abs(CurrentGirth - ColumnValue) < NumericConstants.GetDouble(14) And Math.Abs(CurrentWidth - MultiplierValue) < NumericConstants.GetDouble(14) And Math.Abs(CurrentLength - RowValue) < NumericConstants.GetDouble(14)

                    If Converged Then
                        ' On convergence, a point, the last's Brep, the insole Brep and the picked
                        ' mesh are added at their current positions. This records the cell before
                        ' the next translation moves the shared geometry on.
                        BrariRexPlugIn.Instance.Doc.Objects.AddPoint(New Point3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13)))
                        BrariRexPlugIn.Instance.Doc.Objects.AddBrep(BrariRexPlugIn.Instance.Last.Brep)
                        BrariRexPlugIn.Instance.Doc.Objects.AddBrep(BrariRexPlugIn.Instance.Insole.Brep)
                        BrariRexPlugIn.Instance.Doc.Objects.AddMesh(ThirdPartyLast)
                        Exit Do
                    End If
                    ' Attempts counts failed passes. After GetInt(16)+1 of them the loop gives up,
                    ' shows a message and moves to the next row. The geometry is left as the last
                    ' pass scaled it, so the following cells start from that state.
                    Attempts = Attempts + 1
                    If Attempts > NumericConstants.GetInt(16) Then
                        MsgBox(StringTable.GetString(60157), MsgBoxStyle.OkOnly, Nothing)
                        Exit Do
                    End If
                Loop
                ' The views are redrawn once per row, whether or not that row converged.
                BrariRexPlugIn.Instance.Doc.Views.Redraw()
            Next
            ' After the row loop, the geometry is shifted by a vector whose X component is
            ' GetInt(466) times the number of rows in the range; rows 2 to 5, for example, give
            ' four times GetInt(466).
            xform = Transform.Translation(New Vector3d(CDbl(NumericConstants.GetInt(466) * (ToRow - FromRow + 1)), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13)))
            TransformGeomtries(xform)
        Next
        ' Nothing done in the loops is undone, so the shared last keeps its final scale and
        ' position after the form closes.
        Me.Close()
        RhinoApp.WriteLine(StringTable.GetString(59949))
    End Sub

    ''' <summary>
    ''' Rebuilds CIGCurve from the current Brep and CBG. It must follow any transform,
    ''' because CIGCurve is not moved by TransformGeomtries.
    ''' </summary>
    Public Sub UpdateCIG()
        Dim LeftPoint As Point3d
        Dim RightPoint As Point3d
        Dim TopPoint As Point3d
        Dim CIGPlane As Plane
        Dim CIGSurface As PlaneSurface
        Dim IntersectionPoints As Point3d()
        Dim StartPoint As Point3d
        Dim SplitParameter As Double
        Dim Pieces As Curve()
        Dim CutParameter As Double
        Dim CutPoint As Point3d
        Dim CutPlane As Plane
        Dim StartHeight As Double
        Dim Angle As Double
        Dim SectionCurves As Curve()
        Dim NoIntersection As Boolean
        Dim FirstIsLower As Boolean
        Dim InnerCurve As Curve
        Dim InnerLength As Double
        Dim OverlapCurves As Curve()
        Dim SectionPoints As Point3d()

        ' LeftPoint and TopPoint differ only in Z and both sit over the start of CenterCurve,
        ' while RightPoint sits over its end. The plane is therefore vertical and runs through
        ' both ends of CenterCurve in plan.
        LeftPoint = New Point3d(BrariRexPlugIn.Instance.Last.CenterCurve.PointAtStart.X, BrariRexPlugIn.Instance.Last.CenterCurve.PointAtStart.Y, BrariRexPlugIn.Instance.Last.CenterCurve.PointAtStart.Z - NumericConstants.GetDouble(24))
        RightPoint = New Point3d(BrariRexPlugIn.Instance.Last.CenterCurve.PointAtEnd.X, BrariRexPlugIn.Instance.Last.CenterCurve.PointAtEnd.Y, BrariRexPlugIn.Instance.Last.CenterCurve.PointAtEnd.Z - NumericConstants.GetDouble(24))
        TopPoint = New Point3d(BrariRexPlugIn.Instance.Last.CenterCurve.PointAtStart.X, BrariRexPlugIn.Instance.Last.CenterCurve.PointAtStart.Y, BrariRexPlugIn.Instance.Last.CenterCurve.PointAtStart.Z + NumericConstants.GetDouble(23))
        CIGPlane = New Plane(LeftPoint, RightPoint, TopPoint)
        ' A finite patch spanning GetDouble(11) to GetDouble(12) in both plane directions. CBG
        ' must cross this patch, not only the infinite plane, to give an intersection point.
        CIGSurface = New PlaneSurface(CIGPlane, New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12)), New Interval(NumericConstants.GetDouble(11), NumericConstants.GetDouble(12)))
        OverlapCurves = Nothing
        Intersection.CurveBrep(BrariRexPlugIn.Instance.Last.CBG, CIGSurface.ToBrep(), NumericConstants.GetDouble(16), OverlapCurves, IntersectionPoints)
        ' With no crossing, the patch and CBG are added to the document, where they stay visible.
        ' IntersectionPoints(0) below then throws, so CBG has to cross the patch.
        NoIntersection = IntersectionPoints.Count() < 1
        If NoIntersection Then
            BrariRexPlugIn.Instance.Doc.Objects.AddBrep(CIGSurface.ToBrep())
            BrariRexPlugIn.Instance.Doc.Objects.AddCurve(BrariRexPlugIn.Instance.Last.CBG)
        End If

        ' CBG is split at the parameter closest to the first crossing. Of the two pieces, the one
        ' whose start point has the smaller X becomes InnerCurve, and its length sets the cut
        ' position.
        StartPoint = IntersectionPoints(0)
        BrariRexPlugIn.Instance.Last.CBG.ClosestPoint(StartPoint, SplitParameter)
        Pieces = BrariRexPlugIn.Instance.Last.CBG.Split(SplitParameter)
        FirstIsLower = Pieces(0).PointAtStart.X < Pieces(1).PointAtStart.X
        If FirstIsLower Then
            InnerCurve = Pieces(0)
        Else
            InnerCurve = Pieces(1)
        End If
        InnerLength = InnerCurve.GetLength()

        ' The position is GetDouble(3)·InnerLength/GetDouble(130). It is passed to PointAt as a
        ' parameter on the whole CBG, not on InnerCurve.
        CutParameter = NumericConstants.GetDouble(3) * InnerLength / NumericConstants.GetDouble(130)
        CutPoint = BrariRexPlugIn.Instance.Last.CBG.PointAt(CutParameter)
        ' The cut plane starts with its X axis along (GetDouble(13), GetDouble(27), GetDouble(13))
        ' and its Y axis along world Z. It is then tilted about the (GetDouble(13), GetDouble(21),
        ' GetDouble(13)) axis through CutPoint by GetDouble(48) minus an angle that is linear in
        ' CBG's start height. Plane.Rotate reads that angle in radians.
        CutPlane = New Plane(CutPoint, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(27), NumericConstants.GetDouble(13)), Vector3d.ZAxis)
        StartHeight = BrariRexPlugIn.Instance.Last.CBG.PointAtStart.Z
        Angle = (NumericConstants.GetDouble(131) * StartHeight + NumericConstants.GetDouble(132)) * NumericConstants.GetDouble(31) / NumericConstants.GetDouble(32)
        CutPlane.Rotate(NumericConstants.GetDouble(48) - Angle, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(21), NumericConstants.GetDouble(13)), CutPoint)
        SectionPoints = Nothing
        ' The last's Brep is sectioned by the tilted plane, the pieces are joined, and the first
        ' joined curve becomes CIGCurve. An empty or failed section makes the (0) index throw.
        Intersection.BrepPlane(BrariRexPlugIn.Instance.Last.Brep, CutPlane, NumericConstants.GetDouble(16), SectionCurves, SectionPoints)
        BrariRexPlugIn.Instance.Last.CIGCurve = Curve.JoinCurves(SectionCurves)(0).ToNurbsCurve()
    End Sub

    Public Sub UpdateCBG()
        Dim CBGPlane As Plane
        Dim StartHeight As Double
        Dim SectionCurves As Curve()
        Dim WidthRatio As Double
        Dim SectionPoints As Point3d()

        WidthRatio = (BrariRexPlugIn.Instance.Last.MedialPoint.Y - BrariRexPlugIn.Instance.Last.LateralPoint.Y) / BrariRexPlugIn.Instance.Last.WidthLine.Length
        ' ToeSpring and HeelHeight are overwritten on every call with constants times the last's
        ' ScaleFactor.
        BrariRexPlugIn.Instance.Last.ToeSpring = NumericConstants.GetDouble(14) * BrariRexPlugIn.Instance.Last.ScaleFactor
        BrariRexPlugIn.Instance.Last.HeelHeight = NumericConstants.GetDouble(50) * BrariRexPlugIn.Instance.Last.ScaleFactor
        ' The floor points take the plan position of the medial and lateral points, which
        ' TransformGeomtries moves. Their Z comes from the stored floor heights, which the
        ' transforms shown here do not change.
        BrariRexPlugIn.Instance.Last.MedialFloorPoint = New Point3d(BrariRexPlugIn.Instance.Last.MedialPoint.X, BrariRexPlugIn.Instance.Last.MedialPoint.Y, BrariRexPlugIn.Instance.Last.MedialFloorHeight)
        BrariRexPlugIn.Instance.Last.LateralFloorPoint = New Point3d(BrariRexPlugIn.Instance.Last.LateralPoint.X, BrariRexPlugIn.Instance.Last.LateralPoint.Y, BrariRexPlugIn.Instance.Last.LateralFloorHeight)
        ' The section plane starts at Hcxy with normal (GetDouble(21), GetDouble(13),
        ' GetDouble(13)). It is first turned about the (GetDouble(13), GetDouble(13),
        ' GetDouble(21)) axis by Atan(Run/Rise), taken from the plan offset between Hcxy and Mcxy.
        CBGPlane = New Plane(BrariRexPlugIn.Instance.Last.Hcxy, New Vector3d(NumericConstants.GetDouble(21), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13)))
        ' Worked case: Hcxy at X 10, Y 20 and Mcxy at X 40, Y −10 give Run 30 and Rise 30, so
        ' Atan(1) ≈ 0.785 radians. Equal Y values make Rise zero; the double division then gives
        ' an infinity and Atan returns ±π/2. Coinciding points give 0/0, which is NaN.
        Dim Run As Double = -(BrariRexPlugIn.Instance.Last.Hcxy.X - BrariRexPlugIn.Instance.Last.Mcxy.X)
        Dim Rise As Double = BrariRexPlugIn.Instance.Last.Hcxy.Y - BrariRexPlugIn.Instance.Last.Mcxy.Y
        CBGPlane.Rotate(Math.Atan(Run / Rise), New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(21)), BrariRexPlugIn.Instance.Last.Hcxy)
        StartHeight = BrariRexPlugIn.Instance.Last.CBG.PointAtStart.Z
        ' BallAngle is stored on the last as a linear function of CBG's start height. The second
        ' rotation turns the plane by GetDouble(48) minus that angle about the Hcxy-to-Mcxy axis,
        ' the same form of tilt UpdateCIG applies, with different constants.
        BrariRexPlugIn.Instance.Last.BallAngle = (NumericConstants.GetDouble(133) * StartHeight + NumericConstants.GetDouble(134)) * NumericConstants.GetDouble(31) / NumericConstants.GetDouble(32)
        Dim RotationAngle As Double = -(BrariRexPlugIn.Instance.Last.BallAngle - NumericConstants.GetDouble(48))
        Dim AxisX As Double = BrariRexPlugIn.Instance.Last.Mcxy.X - BrariRexPlugIn.Instance.Last.Hcxy.X
        Dim AxisY As Double = BrariRexPlugIn.Instance.Last.Mcxy.Y - BrariRexPlugIn.Instance.Last.Hcxy.Y
        Dim AxisZ As Double = BrariRexPlugIn.Instance.Last.Mcxy.Z - BrariRexPlugIn.Instance.Last.Hcxy.Z
        CBGPlane.Rotate(RotationAngle, New Vector3d(AxisX, AxisY, AxisZ), BrariRexPlugIn.Instance.Last.Hcxy)
        SectionPoints = Nothing
        ' Sectioning the last's Brep and keeping the first joined curve sets CBGCurve; an empty
        ' section makes the (0) index throw. GradeFootwear's loop measures CBG, which this method
        ' reads for its start height but does not rebuild.
        Intersection.BrepPlane(BrariRexPlugIn.Instance.Last.Brep, CBGPlane, NumericConstants.GetDouble(16), SectionCurves, SectionPoints)
        BrariRexPlugIn.Instance.Last.CBGCurve = Curve.JoinCurves(SectionCurves)(0).ToNurbsCurve()
    End Sub

    ''' <summary>
    ''' Applies one transform in place to each listed piece of the shared last, to the picked mesh
    ''' and to the insole, so they stay aligned. WidthLine and CBGCurve are not moved here.
    ''' </summary>
    Public Sub TransformGeomtries(xform As Transform)
        BrariRexPlugIn.Instance.Last.Brep.Transform(xform)
        BrariRexPlugIn.Instance.Last.ShellBrep.Transform(xform)
        BrariRexPlugIn.Instance.Last.CLb.Transform(xform)
        BrariRexPlugIn.Instance.Last.OutlineCurve.Transform(xform)
        BrariRexPlugIn.Instance.Last.CBG.Transform(xform)
        BrariRexPlugIn.Instance.Last.CenterCurve.Transform(xform)
        ' Point3d is a structure, so the transformed point is a new value and has to be assigned
        ' back to the last's properties. The curves and Breps above change in place.
        BrariRexPlugIn.Instance.Last.LateralPoint = xform * BrariRexPlugIn.Instance.Last.LateralPoint
        BrariRexPlugIn.Instance.Last.MedialPoint = xform * BrariRexPlugIn.Instance.Last.MedialPoint
        ' ThirdPartyLast must already be set here; GradeFootwear assigns it before its first call.
        ThirdPartyLast.Transform(xform)
        ' Any exception from the insole, for example when no insole is loaded, is swallowed, and
        ' the geometry moved above stays moved.
        Try
            BrariRexPlugIn.Instance.Insole.Brep.Transform(xform)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ExportButton_Click(sender As Object, e As EventArgs) Handles ExportButton.Click
        ' Grades the plug-in's own flattened insole in a single pass, without outline curves.
        GradeInsole(False, False)
    End Sub

    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' Grades two curves picked on the command line instead of the plug-in's insole.
        GradeInsole(True, False)
    End Sub

    Private Sub CloseButton_Click(sender As Object, e As EventArgs) Handles CloseButton.Click
        ' Runs GradeInsole in outline mode, which makes two passes and places length and width
        ' dimensions.
        GradeInsole(False, True)
    End Sub

    Private Sub RightSideRadio_Click(sender As Object, e As EventArgs) Handles RightSideRadio.Click
        ' Each radio button fills the column range boxes that both grading methods read. The
        ' checked radio also decides which set of PDFs GradeInsole writes.
        WidthBox.Text = CStr(NumericConstants.GetInt(45))
        HeightBox.Text = CStr(NumericConstants.GetInt(15))
    End Sub

    Private Sub LeftSideRadio_Click(sender As Object, e As EventArgs) Handles LeftSideRadio.Click
        ' A different preset column range; either side radio makes GradeInsole write its
        ' three-label set of PDFs for each cell.
        WidthBox.Text = CStr(NumericConstants.GetInt(49))
        HeightBox.Text = CStr(NumericConstants.GetInt(264))
    End Sub

    Private Sub InsoleRadio_Click(sender As Object, e As EventArgs) Handles InsoleRadio.Click
        ' Presets the insole column range and switches GradeInsole to its insole labels and
        ' subfolder.
        WidthBox.Text = CStr(NumericConstants.GetInt(28))
        HeightBox.Text = CStr(NumericConstants.GetInt(50))
    End Sub

    Private Sub BrowseButton_Click(sender As Object, e As EventArgs) Handles BrowseButton.Click
        ' The chosen folder goes into ColorBox, whose text is the base of every PDF path in
        ' GradeInsole. A cancelled dialog leaves the old text in place.
        Dim result As Boolean = FolderDialog.ShowDialog() = DialogResult.OK
        If Not result Then
            Return
        End If
        ColorBox.Text = FolderDialog.SelectedPath
    End Sub

    ''' <summary>
    ''' Insole is the inside of the shoe or boot, typically flat.
    ''' The outsole on the other hand engages the exterior conditions encountered by the wearer. Outline is more about outsole.
    ''' </summary>
    Public Sub GradeInsole(GradeOtherPartyInsole As Boolean, GradeOutline As Boolean)
        ' Runs once, or twice when GradeOutline is set. On the second pass (Redraw True) the first
        ' pass's placed curves are deleted, the duplicates are flattened onto one Z, and the name
        ' gets a second suffix. Each pass walks the cell range and, if OutlineCheckBox is ticked,
        ' a further series of display sizes.
        Dim CurrentLast As Last = BrariRexPlugIn.Instance.Last
        Dim doc As RhinoDoc = BrariRexPlugIn.Instance.Doc
        Dim Redraw As Boolean = False
        ' The flattened insole object is removed from the document before any page is captured.
        doc.Objects.Delete(BrariRexPlugIn.Instance.FlattenedInsoleGuid, True)

        Dim columns As List(Of List(Of Double))
        Dim rows As List(Of List(Of Double))
        Dim multipliers As List(Of List(Of Double))
        Dim FromColumn, ToColumn, FromRow, ToRow As Integer
        Dim Breps As List(Of Brep)
        Dim LeftInsoleLineRefCurve As Curve = Nothing
        Dim RightInsoleLineRefCurve As Curve = Nothing
        Dim LeftInsoleLineGuid As Guid = Nothing
        Dim RightInsoleLineGuid As Guid = Nothing
        Dim InsoleCurve, BallLineCurve As Curve
        Dim BackLineCurve As Curve = Nothing
        Dim FrontLineCurve As Curve = Nothing
        Dim OutlineCurve As Curve = Nothing
        Dim LengthValue, WidthValue, BaseLength, BaseWidth As Double
        Dim ScaleXform As Transform
        Dim SizeNumber, NextSize, OffsetSize, SameSize, ShownSize As Double
        Dim SizeName As String = Nothing
        Dim NextSizeName As String = Nothing
        Dim Centroid As Point3d = Nothing
        Dim InsoleBox As BoundingBox = Nothing
        Dim CaptureSettings As ViewCaptureSettings = Nothing
        Dim TextPoint As Point3d
        Dim InsoleName As String
        Dim BallLine As Line
        Dim CenterPoint As Point3d
        Dim ProjectionPlane As Plane
        Dim ProjectionXform As Transform
        Dim TextGuid As Guid
        Dim TextGeometry As TextEntity
        Dim PdfPath As String
        Dim Pdf As FilePdf
        Dim InsoleTextGuid As Guid
        Dim InsoleText As TextEntity
        Dim InsolePdfPath As String
        Dim InsolePdf As FilePdf
        Dim OutsoleTextGuid As Guid
        Dim OutsoleText As TextEntity
        Dim OutsolePdfPath As String
        Dim OutsolePdf As FilePdf
        Dim DisplaySize, DisplayLength, DisplayWidth, DisplayHeight As Double
        Dim DisplayInsole, DisplayBallLine As GeometryBase
        Dim DisplayBackLine As Curve = Nothing
        Dim DisplayFrontLine As Curve = Nothing
        Dim DisplayOutline As Curve = Nothing
        Dim DisplayLengthValue, DisplayHeightValue, DisplayBaseLength, DisplayBaseWidth As Double
        Dim DisplayXform As Transform
        Dim DisplayCentroid As Point3d = Nothing
        Dim DisplayBox As BoundingBox = Nothing
        Dim DisplaySettings As ViewCaptureSettings = Nothing

        Do
            ' From the second pass on, the curves the first pass placed are deleted before new
            ' ones are built.
            If Redraw And GradeOutline Then
                doc.Objects.Delete(BallLineCurveGuid, True)
                If GradeOutline Then
                    doc.Objects.Delete(LastOutlineFlattenedGuid, True)
                    doc.Objects.Delete(BackLineCurveGuid, True)
                    doc.Objects.Delete(FrontLineCurveGuid, True)
                End If
            End If

            ' Same grid as in GradeFootwear. The two must stay identical because SizeIndex and
            ' WidthIndex (the last's size and width) index into it.
            columns = New List(Of List(Of Double))
            rows = New List(Of List(Of Double))
            multipliers = New List(Of List(Of Double))
            Dim ColumnIndex As Integer = 0
            ' Do…Loop While runs the body before testing, which yields the same GetInt(59)+1 by 13
            ' grid as the For loops in GradeFootwear.
            Do
                Dim Col As New List(Of Double)
                Dim rowMultipliers As New List(Of Double)
                Dim multipliersRow As New List(Of Double)
                Dim RowIndex As Integer = 0
                Do
                    Dim XValue As Double = NumericConstants.GetDouble(122) + NumericConstants.GetDouble(123) * ColumnIndex
                    Col.Add(XValue)
                    Dim YValue As Double
                    If RowIndex = 0 Then
                        YValue = NumericConstants.GetDouble(124) + NumericConstants.GetDouble(125) * ColumnIndex
                    Else
                        YValue = rowMultipliers(RowIndex - 1) + NumericConstants.GetDouble(126)
                    End If
                    rowMultipliers.Add(YValue)
                    Dim Multiplier As Double = YValue / NumericConstants.GetDouble(58) * NumericConstants.GetDouble(127)
                    multipliersRow.Add(Multiplier)
                    RowIndex = RowIndex + 1
                Loop While RowIndex <= 12
                columns.Add(Col)
                rows.Add(rowMultipliers)
                multipliers.Add(multipliersRow)
                ColumnIndex = ColumnIndex + 1
            Loop While ColumnIndex <= NumericConstants.GetInt(59)

            ' The same text-box ranges as in GradeFootwear, read again on every pass.
            FromColumn = CInt(WidthBox.Text)
            ToColumn = CInt(HeightBox.Text)
            FromRow = CInt(InsoleNameBox.Text)
            ToRow = CInt(LengthBox.Text)
            Breps = New List(Of Brep)

            ' In other-party mode the two objects are picked on the command line. TryCast turns a
            ' non-curve into Nothing, and the Duplicate calls further down then throw.
            If GradeOtherPartyInsole Then
                If GradeOtherPartyInsole Then
                    LeftInsoleLineGuid = Util.AddCommandLineString(doc, StringTable.GetString(57911))
                    RightInsoleLineGuid = Util.AddCommandLineString(doc, StringTable.GetString(57964))
                End If
                LeftInsoleLineRefCurve = TryCast(doc.Objects.FindId(LeftInsoleLineGuid).Geometry, Curve)
                RightInsoleLineRefCurve = TryCast(doc.Objects.FindId(RightInsoleLineGuid).Geometry, Curve)
            End If

            For ColumnNumber As Integer = FromColumn To ToColumn
                For RowNumber As Integer = FromRow To ToRow
                    If InsoleRadio.Checked Then
                        ' Applies only when InsoleRadio is checked: only rows 4, 5 and 8 are
                        ' graded, and the others are skipped before any geometry is built.
                        If (RowNumber = 4) = False And (RowNumber = 5) = False And (RowNumber = 8) = False Then
                            Continue For
                        End If
                    End If

                    ' Each cell works on fresh duplicates, so scales never pile up across cells
                    ' and the plug-in's stored curves are left untouched. BallLine, a Line value,
                    ' is reused in turn for the back and front lines.
                    If GradeOtherPartyInsole = False Then
                        InsoleCurve = DirectCast(BrariRexPlugIn.Instance.FlattenedInsole.Duplicate(), Curve)
                        BallLine = BrariRexPlugIn.Instance.BallLine
                        BallLineCurve = DirectCast(BallLine.ToNurbsCurve().Duplicate(), Curve)
                        If GradeOutline Then
                            BallLine = BrariRexPlugIn.Instance.BackLine
                            BackLineCurve = DirectCast(BallLine.ToNurbsCurve().Duplicate(), Curve)
                            BallLine = BrariRexPlugIn.Instance.FrontLine
                            FrontLineCurve = DirectCast(BallLine.ToNurbsCurve().Duplicate(), Curve)
                            OutlineCurve = BrariRexPlugIn.Instance.LastOutlineFlattened.DuplicateCurve()
                        End If
                        ' Second outline pass only: all five curves are projected onto a
                        ' horizontal plane through the centre of the insole's bounding box, so
                        ' they share one Z before scaling.
                        If Redraw And GradeOutline Then
                            Dim OutlineMax As Point3d = InsoleCurve.GetBoundingBox(True).Max
                            CenterPoint = Point3d.Add(OutlineMax, InsoleCurve.GetBoundingBox(True).Min) / 2
                            ProjectionPlane = New Plane(CenterPoint, Vector3d.ZAxis)
                            ProjectionXform = Transform.PlanarProjection(ProjectionPlane)
                            InsoleCurve.Transform(ProjectionXform)
                            BallLineCurve.Transform(ProjectionXform)
                            BackLineCurve.Transform(ProjectionXform)
                            FrontLineCurve.Transform(ProjectionXform)
                            OutlineCurve.Transform(ProjectionXform)
                        End If
                    Else
                        ' Other-party mode: the left pick is graded as the insole and the right
                        ' pick takes the ball line's place. Only the insole curve receives the
                        ' scales below.
                        InsoleCurve = DirectCast(LeftInsoleLineRefCurve.Duplicate(), Curve)
                        BallLineCurve = DirectCast(RightInsoleLineRefCurve.Duplicate(), Curve)
                    End If

                    ' Length comes from columns, which holds the same value on every row of a
                    ' column, so length depends only on the column. Width depends on both column
                    ' and row. Both are taken relative to the base cell (SizeIndex, WidthIndex),
                    ' so the base size scales by exactly 1. For example, a target of 270 over a
                    ' base of 260 scales X by about 1.038.
                    LengthValue = columns(ColumnNumber)(RowNumber)
                    WidthValue = multipliers(ColumnNumber)(RowNumber)
                    BaseLength = columns(CurrentLast.SizeIndex)(CurrentLast.WidthIndex)
                    BaseWidth = multipliers(CurrentLast.SizeIndex)(CurrentLast.WidthIndex)

                    ' Both scales act about the world origin, X first and then Y. Axis scales
                    ' commute, so their order does not change the result, and curves also move
                    ' away from the origin in proportion to their distance from it.
                    ScaleXform = Transform.Scale(Plane.WorldXY, LengthValue / BaseLength, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21))
                    InsoleCurve.Transform(ScaleXform)
                    If GradeOtherPartyInsole = False Then
                        BallLineCurve.Transform(ScaleXform)
                        If GradeOutline Then
                            BackLineCurve.Transform(ScaleXform)
                            FrontLineCurve.Transform(ScaleXform)
                            OutlineCurve.Transform(ScaleXform)
                        End If
                    End If
                    ' For example, a target width multiplier of 0.40 over a base of 0.38 stretches
                    ' Y by about 1.053.
                    ScaleXform = Transform.Scale(Plane.WorldXY, NumericConstants.GetDouble(21), WidthValue / BaseWidth, NumericConstants.GetDouble(21))
                    InsoleCurve.Transform(ScaleXform)
                    If GradeOtherPartyInsole = False Then
                        BallLineCurve.Transform(ScaleXform)
                        If GradeOutline Then
                            BackLineCurve.Transform(ScaleXform)
                            FrontLineCurve.Transform(ScaleXform)
                            OutlineCurve.Transform(ScaleXform)
                        End If
                    End If

                    ' SizeNumber is the column's offset from GetInt(12) divided by GetDouble(1),
                    ' so sizes follow columns linearly. ShownSize keeps SizeNumber when it is at
                    ' least GetDouble(13); otherwise it takes OffsetSize, which is SizeNumber
                    ' shifted by GetDouble(157).
                    SizeNumber = (ColumnNumber - NumericConstants.GetInt(12)) / NumericConstants.GetDouble(1)
                    NextSize = SizeNumber + NumericConstants.GetDouble(59)
                    OffsetSize = SizeNumber + NumericConstants.GetDouble(157)
                    SameSize = SizeNumber
                    If SizeNumber >= NumericConstants.GetDouble(13) Then
                        ShownSize = SameSize
                    Else
                        ShownSize = OffsetSize
                    End If

                    ' Row labels for this cell. For rows 0 to 5, NextSizeName equals the SizeName
                    ' of the row two further on; rows 6 to 12 use labels of their own. Any row
                    ' outside 0 to 12 has already thrown when the grid was indexed, so every row
                    ' that reaches here sets both names.
                    If RowNumber = 0 Then SizeName = StringTable.GetString(57644)
                    If RowNumber = 1 Then SizeName = StringTable.GetString(57651)
                    If RowNumber = 2 Then SizeName = StringTable.GetString(64238)
                    If RowNumber = 3 Then SizeName = StringTable.GetString(64019)
                    If RowNumber = 4 Then SizeName = StringTable.GetString(63886)
                    If RowNumber = 5 Then SizeName = StringTable.GetString(62539)
                    If RowNumber = 6 Then SizeName = StringTable.GetString(62550)
                    If RowNumber = 7 Then SizeName = StringTable.GetString(61954)
                    If RowNumber = 8 Then SizeName = StringTable.GetString(62063)
                    If RowNumber = 9 Then SizeName = StringTable.GetString(62050)
                    If RowNumber = 10 Then SizeName = StringTable.GetString(35265)
                    If RowNumber = 11 Then SizeName = StringTable.GetString(35282)
                    If RowNumber = 12 Then SizeName = StringTable.GetString(35119)
                    If RowNumber = 0 Then NextSizeName = StringTable.GetString(64238)
                    If RowNumber = 1 Then NextSizeName = StringTable.GetString(64019)
                    If RowNumber = 2 Then NextSizeName = StringTable.GetString(63886)
                    If RowNumber = 3 Then NextSizeName = StringTable.GetString(62539)
                    If RowNumber = 4 Then NextSizeName = StringTable.GetString(62550)
                    If RowNumber = 5 Then NextSizeName = StringTable.GetString(61954)
                    If RowNumber = 6 Then NextSizeName = StringTable.GetString(35079)
                    If RowNumber = 7 Then NextSizeName = StringTable.GetString(35101)
                    If RowNumber = 8 Then NextSizeName = StringTable.GetString(35195)
                    If RowNumber = 9 Then NextSizeName = StringTable.GetString(35142)
                    If RowNumber = 10 Then NextSizeName = StringTable.GetString(34978)
                    If RowNumber = 11 Then NextSizeName = StringTable.GetString(33591)
                    If RowNumber = 12 Then NextSizeName = StringTable.GetString(40677)

                    ' OrientationAndSettings scales the curves uniformly, adds them to the
                    ' document, sizes and zooms the view, and returns the insole's box, its
                    ' centroid and the capture settings through ByRef. The label point then sits
                    ' GetDouble(23) to the left of that box, at a weighted blend of its lowest and
                    ' highest Y.
                    OrientationAndSettings(InsoleBox, Centroid, CaptureSettings, InsoleCurve, BallLineCurve, BackLineCurve, FrontLineCurve, OutlineCurve, doc, GradeOtherPartyInsole, GradeOutline)
                    TextPoint = New Point3d(InsoleBox.Min.X - NumericConstants.GetDouble(23), InsoleBox.Min.Y * NumericConstants.GetDouble(41) + InsoleBox.Max.Y * NumericConstants.GetDouble(2), NumericConstants.GetDouble(13))
                    InsoleName = MaterialBox.Text
                    ' In outline mode a suffix that depends on the pass is appended, so the two
                    ' passes write files with different names.
                    If GradeOutline Then
                        If Redraw = False Then
                            InsoleName = InsoleName & StringTable.GetString(40699)
                        Else
                            InsoleName = InsoleName & StringTable.GetString(40653)
                        End If
                    End If

                    ' Side mode writes three PDFs per cell, each into its own subfolder of
                    ' ColorBox.Text. Each time, a label is added and scaled about TextPoint, the
                    ' view is zoomed to extents and redrawn, one page is captured, and the label
                    ' is deleted so it does not appear under the next one.
                    If LeftSideRadio.Checked Or RightSideRadio.Checked Then
                        TextGuid = doc.Objects.AddText(InsoleName & StringTable.GetString(40640) & CStr(SizeNumber) & StringTable.GetString(40493) & SizeName, New Plane(TextPoint, Vector3d.ZAxis), NumericConstants.GetDouble(53), StringTable.GetString(40483), False, False)
                        ScaleXform = Transform.Scale(TextPoint, NumericConstants.GetDouble(48))
                        doc.Objects.Transform(TextGuid, ScaleXform, True)
                        TextGeometry = TryCast(doc.Objects.FindId(TextGuid).Geometry, TextEntity)
                        doc.Views.ActiveView.ActiveViewport.ZoomExtents()
                        doc.Views.Redraw()
                        ' Paths are joined by plain concatenation, so any separator has to come
                        ' from ColorBox.Text or the table strings. The subfolder is created when
                        ' it does not exist.
                        If Directory.Exists(ColorBox.Text & StringTable.GetString(40474)) = False Then Directory.CreateDirectory(ColorBox.Text & StringTable.GetString(40474))
                        PdfPath = ColorBox.Text & StringTable.GetString(40474) & InsoleName & StringTable.GetString(40640) & CStr(SizeNumber) & StringTable.GetString(40493) & SizeName & StringTable.GetString(40556)
                        ' Each PDF holds a single page taken from the settings
                        ' OrientationAndSettings built for this cell.
                        Pdf = FilePdf.Create()
                        Pdf.AddPage(CaptureSettings)
                        Pdf.Write(PdfPath)
                        doc.Objects.Delete(TextGuid, True)

                        ' The second label differs from the first only in adding GetDouble(59) to
                        ' the size and in its subfolder and label text.
                        TextGuid = doc.Objects.AddText(InsoleName & StringTable.GetString(40545) & CStr(SizeNumber + NumericConstants.GetDouble(59)) & StringTable.GetString(40493) & SizeName, New Plane(TextPoint, Vector3d.ZAxis), NumericConstants.GetDouble(53), StringTable.GetString(40483), False, False)
                        ScaleXform = Transform.Scale(TextPoint, NumericConstants.GetDouble(48))
                        doc.Objects.Transform(TextGuid, ScaleXform, True)
                        TextGeometry = TryCast(doc.Objects.FindId(TextGuid).Geometry, TextEntity)
                        doc.Views.ActiveView.ActiveViewport.ZoomExtents()
                        doc.Views.Redraw()
                        If Directory.Exists(ColorBox.Text & StringTable.GetString(40520)) = False Then Directory.CreateDirectory(ColorBox.Text & StringTable.GetString(40520))
                        PdfPath = ColorBox.Text & StringTable.GetString(40520) & InsoleName & StringTable.GetString(40545) & CStr(SizeNumber + NumericConstants.GetDouble(59)) & StringTable.GetString(40493) & SizeName & StringTable.GetString(40556)
                        Pdf = FilePdf.Create()
                        Pdf.AddPage(CaptureSettings)
                        Pdf.Write(PdfPath)
                        doc.Objects.Delete(TextGuid, True)

                        ' The third label pairs SizeNumber minus GetDouble(21) with NextSizeName
                        ' instead of SizeName.
                        TextGuid = doc.Objects.AddText(InsoleName & StringTable.GetString(40528) & CStr(SizeNumber - NumericConstants.GetDouble(21)) & StringTable.GetString(40493) & NextSizeName, New Plane(TextPoint, Vector3d.ZAxis), NumericConstants.GetDouble(53), StringTable.GetString(40483), False, False)
                        ScaleXform = Transform.Scale(TextPoint, NumericConstants.GetDouble(48))
                        doc.Objects.Transform(TextGuid, ScaleXform, True)
                        TextGeometry = TryCast(doc.Objects.FindId(TextGuid).Geometry, TextEntity)
                        doc.Views.ActiveView.ActiveViewport.ZoomExtents()
                        doc.Views.Redraw()
                        If Directory.Exists(ColorBox.Text & StringTable.GetString(40358)) = False Then Directory.CreateDirectory(ColorBox.Text & StringTable.GetString(40358))
                        PdfPath = ColorBox.Text & StringTable.GetString(40358) & InsoleName & StringTable.GetString(40528) & CStr(SizeNumber - NumericConstants.GetDouble(21)) & StringTable.GetString(40493) & NextSizeName & StringTable.GetString(40556)
                        Pdf = FilePdf.Create()
                        Pdf.AddPage(CaptureSettings)
                        Pdf.Write(PdfPath)
                        doc.Objects.Delete(TextGuid, True)
                    End If

                    ' Insole mode picks the label prefix by the sign test on SizeNumber, prints
                    ' ShownSize and writes to its own subfolder.
                    If InsoleRadio.Checked Then
                        If SizeNumber >= NumericConstants.GetDouble(13) Then
                            InsoleTextGuid = doc.Objects.AddText(InsoleName & StringTable.GetString(40340) & CStr(ShownSize) & StringTable.GetString(40493) & SizeName, New Plane(TextPoint, Vector3d.ZAxis), NumericConstants.GetDouble(53), StringTable.GetString(40483), False, False)
                        Else
                            InsoleTextGuid = doc.Objects.AddText(InsoleName & StringTable.GetString(40234) & CStr(ShownSize) & StringTable.GetString(40493) & SizeName, New Plane(TextPoint, Vector3d.ZAxis), NumericConstants.GetDouble(53), StringTable.GetString(40483), False, False)
                        End If
                        ScaleXform = Transform.Scale(TextPoint, NumericConstants.GetDouble(48))
                        doc.Objects.Transform(InsoleTextGuid, ScaleXform, True)
                        InsoleText = TryCast(doc.Objects.FindId(InsoleTextGuid).Geometry, TextEntity)
                        doc.Views.ActiveView.ActiveViewport.ZoomExtents()
                        doc.Views.Redraw()
                        If Directory.Exists(ColorBox.Text & StringTable.GetString(40211)) = False Then Directory.CreateDirectory(ColorBox.Text & StringTable.GetString(40211))
                        InsolePdfPath = ColorBox.Text & StringTable.GetString(40211) & InsoleName & StringTable.GetString(40093) & CStr(ShownSize) & StringTable.GetString(40493) & SizeName & StringTable.GetString(40556)
                        InsolePdf = FilePdf.Create()
                        InsolePdf.AddPage(CaptureSettings)
                        InsolePdf.Write(InsolePdfPath)
                        doc.Objects.Delete(InsoleTextGuid, True)
                    End If

                    ' Outsole mode always prints OffsetSize, whatever the sign of SizeNumber, and
                    ' writes to a separate subfolder.
                    If OutsoleRadio.Checked Then
                        OutsoleTextGuid = doc.Objects.AddText(InsoleName & StringTable.GetString(40139) & CStr(OffsetSize) & StringTable.GetString(40493) & SizeName, New Plane(TextPoint, Vector3d.ZAxis), NumericConstants.GetDouble(53), StringTable.GetString(40483), False, False)
                        ScaleXform = Transform.Scale(TextPoint, NumericConstants.GetDouble(48))
                        doc.Objects.Transform(OutsoleTextGuid, ScaleXform, True)
                        OutsoleText = TryCast(doc.Objects.FindId(OutsoleTextGuid).Geometry, TextEntity)
                        doc.Views.ActiveView.ActiveViewport.ZoomExtents()
                        doc.Views.Redraw()
                        If Directory.Exists(ColorBox.Text & StringTable.GetString(39937)) = False Then Directory.CreateDirectory(ColorBox.Text & StringTable.GetString(39937))
                        OutsolePdfPath = ColorBox.Text & StringTable.GetString(39937) & InsoleName & StringTable.GetString(40026) & CStr(OffsetSize) & StringTable.GetString(40493) & SizeName & StringTable.GetString(40556)
                        OutsolePdf = FilePdf.Create()
                        OutsolePdf.AddPage(CaptureSettings)
                        OutsolePdf.Write(OutsolePdfPath)
                        doc.Objects.Delete(OutsoleTextGuid, True)
                    End If
                Next
            Next

            If OutlineCheckBox.Checked Then
                ' A series of display sizes that does not depend on the cell range: it starts at
                ' GetDouble(57) and steps by GetDouble(28) while the size stays at or below
                ' GetDouble(219). Do…Loop While runs at least once, even when the start already
                ' exceeds the end.
                DisplaySize = NumericConstants.GetDouble(57)
                Do
                    ' Length grows in proportion to the size. Width uses the same slope
                    ' GetDouble(125) as row 0 of the grid, and DisplayHeight applies the grid's
                    ' multiplier formula to it, which is why it is divided by a base taken from
                    ' the multipliers table.
                    DisplayLength = DisplaySize * NumericConstants.GetDouble(189)
                    DisplayWidth = NumericConstants.GetDouble(218) + (DisplaySize - NumericConstants.GetDouble(54)) * NumericConstants.GetDouble(125)
                    DisplayHeight = DisplayWidth / NumericConstants.GetDouble(58) * NumericConstants.GetDouble(127)
                    DisplayInsole = BrariRexPlugIn.Instance.FlattenedInsole.Duplicate()
                    BallLine = BrariRexPlugIn.Instance.BallLine
                    DisplayBallLine = BallLine.ToNurbsCurve().Duplicate()
                    Dim DisplayTextPoint As Point3d
                    Dim DisplayName As String
                    Dim DisplayTextGuid As Guid
                    Dim DisplayText As TextEntity
                    Dim DisplayPdfPath As String
                    Dim DisplayPdf As FilePdf
                    Dim DisplayCenter As Point3d
                    Dim DisplayPlane As Plane
                    Dim DisplayProjection As Transform
                    ' The same preparation as in the cell loop: fresh duplicates, and on the
                    ' second outline pass a projection onto a horizontal plane through the insole
                    ' box's centre.
                    If GradeOtherPartyInsole = False Then
                        DisplayInsole = BrariRexPlugIn.Instance.FlattenedInsole.Duplicate()
                        BallLine = BrariRexPlugIn.Instance.BallLine
                        DisplayBallLine = BallLine.ToNurbsCurve().Duplicate()
                        If GradeOutline Then
                            BallLine = BrariRexPlugIn.Instance.BackLine
                            DisplayBackLine = DirectCast(BallLine.ToNurbsCurve().Duplicate(), Curve)
                            BallLine = BrariRexPlugIn.Instance.FrontLine
                            DisplayFrontLine = DirectCast(BallLine.ToNurbsCurve().Duplicate(), Curve)
                            DisplayOutline = DirectCast(BrariRexPlugIn.Instance.LastOutlineFlattened.Duplicate(), Curve)
                        End If
                        If Redraw And GradeOutline Then
                            Dim DisplayMax As Point3d = DisplayInsole.GetBoundingBox(True).Max
                            DisplayCenter = Point3d.Add(DisplayMax, DisplayInsole.GetBoundingBox(True).Min) / 2
                            DisplayPlane = New Plane(DisplayCenter, Vector3d.ZAxis)
                            DisplayProjection = Transform.PlanarProjection(DisplayPlane)
                            DisplayInsole.Transform(DisplayProjection)
                            DisplayBallLine.Transform(DisplayProjection)
                            If GradeOutline Then
                                DisplayBackLine.Transform(DisplayProjection)
                                DisplayFrontLine.Transform(DisplayProjection)
                                DisplayOutline.Transform(DisplayProjection)
                            End If
                        End If
                    Else
                        DisplayInsole = LeftInsoleLineRefCurve.Duplicate()
                        DisplayBallLine = RightInsoleLineRefCurve.Duplicate()
                    End If

                    DisplayLengthValue = DisplayLength
                    DisplayHeightValue = DisplayHeight
                    ' The base is again the last's own cell; a display length of 265 over a base
                    ' of 260, for example, stretches X by about 1.019.
                    DisplayBaseLength = columns(CurrentLast.SizeIndex)(CurrentLast.WidthIndex)
                    DisplayBaseWidth = multipliers(CurrentLast.SizeIndex)(CurrentLast.WidthIndex)
                    DisplayXform = Transform.Scale(Plane.WorldXY, DisplayLengthValue / DisplayBaseLength, NumericConstants.GetDouble(21), NumericConstants.GetDouble(21))
                    DisplayInsole.Transform(DisplayXform)
                    If GradeOtherPartyInsole = False Then
                        DisplayBallLine.Transform(DisplayXform)
                        If GradeOutline Then
                            DisplayBackLine.Transform(DisplayXform)
                            DisplayFrontLine.Transform(DisplayXform)
                            DisplayOutline.Transform(DisplayXform)
                        End If
                    End If
                    DisplayXform = Transform.Scale(Plane.WorldXY, NumericConstants.GetDouble(21), DisplayHeightValue / DisplayBaseWidth, NumericConstants.GetDouble(21))
                    DisplayInsole.Transform(DisplayXform)
                    If GradeOtherPartyInsole = False Then
                        DisplayBallLine.Transform(DisplayXform)
                        If GradeOutline Then
                            DisplayBackLine.Transform(DisplayXform)
                            DisplayFrontLine.Transform(DisplayXform)
                            DisplayOutline.Transform(DisplayXform)
                        End If
                    End If

                    ' The series goes through the same placement and capture path as the cells.
                    ' Its label is built from DisplaySize alone and written to a subfolder of its
                    ' own.
                    OrientationAndSettings(DisplayBox, DisplayCentroid, DisplaySettings, DisplayInsole, DisplayBallLine, DisplayBackLine, DisplayFrontLine, DisplayOutline, doc, GradeOtherPartyInsole, GradeOutline)
                    DisplayTextPoint = New Point3d(DisplayBox.Min.X - NumericConstants.GetDouble(23), DisplayBox.Min.Y * NumericConstants.GetDouble(41) + DisplayBox.Max.Y * NumericConstants.GetDouble(2), NumericConstants.GetDouble(13))
                    DisplayName = MaterialBox.Text
                    If GradeOutline Then
                        If Redraw = False Then
                            DisplayName = DisplayName & StringTable.GetString(40699)
                        Else
                            DisplayName = DisplayName & StringTable.GetString(40653)
                        End If
                    End If
                    DisplayTextGuid = doc.Objects.AddText(DisplayName & StringTable.GetString(36947) & CStr(DisplaySize), New Plane(DisplayTextPoint, Vector3d.ZAxis), NumericConstants.GetDouble(53), StringTable.GetString(40483), False, False)
                    DisplayXform = Transform.Scale(DisplayTextPoint, NumericConstants.GetDouble(48))
                    doc.Objects.Transform(DisplayTextGuid, DisplayXform, True)
                    DisplayText = TryCast(doc.Objects.FindId(DisplayTextGuid).Geometry, TextEntity)
                    doc.Views.ActiveView.ActiveViewport.ZoomExtents()
                    doc.Views.Redraw()
                    If Directory.Exists(ColorBox.Text & StringTable.GetString(44952)) = False Then Directory.CreateDirectory(ColorBox.Text & StringTable.GetString(44952))
                    DisplayPdfPath = ColorBox.Text & StringTable.GetString(44952) & DisplayName & StringTable.GetString(36947) & CStr(DisplaySize) & StringTable.GetString(40556)
                    DisplayPdf = FilePdf.Create()
                    DisplayPdf.AddPage(DisplaySettings)
                    DisplayPdf.Write(DisplayPdfPath)
                    doc.Objects.Delete(DisplayTextGuid, True)
                    ' The step is added after the page is written. The end value is included only
                    ' when a step lands on it exactly; repeated floating-point addition can push
                    ' it just past the end, and that page is then skipped.
                    DisplaySize += NumericConstants.GetDouble(28)
                Loop While DisplaySize <= NumericConstants.GetDouble(219)
            End If

            ' Without GradeOutline the method stops after one pass. With it, the first pass sets
            ' Redraw and loops, and the second pass exits below, so there are never more than two
            ' passes.
            If Not (GradeOutline And GradeOutline) Then
                Exit Do
            End If
            If Not (Redraw = False) Then
                Exit Do
            End If
            Redraw = True
        Loop
        ' The curves placed by the last OrientationAndSettings call stay in the document after the
        ' form closes.
        RhinoApp.WriteLine(StringTable.GetString(45012))
        Me.Close()
    End Sub

    ''' <summary>
    ''' Places one graded set of curves and prepares the view capture for it. It scales the curves
    ''' uniformly about the origin, replaces the previously added curves, sizes and zooms the named
    ''' view, and builds ViewCaptureSettings. In outline mode it also adds length and width
    ''' dimensions and then flattens the curves. BB, Centroid and Settings are outputs, and the
    ''' curve arguments are changed in place.
    ''' </summary>
    Public Sub OrientationAndSettings(ByRef BB As BoundingBox, ByRef Centroid As Point3d, ByRef Settings As ViewCaptureSettings,
                                       ByRef FlattenedInsoleDup As Curve, ByRef FlattenedBallLineCurveDup As Curve, ByRef BackLineCurveDup As Curve,
                                       ByRef FrontLineCurveDup As Curve, ByRef LastOutlineFlattenedDup As Curve, doc As Rhino.RhinoDoc,
                                       GradeOtherParty As Boolean, GradeOutline As Boolean)
        ' MidX is MinX plus the box's X span divided by GetDouble(1). BallX is taken at a
        ' parameter equal to the ball line's length divided by GetDouble(1). The side of MidX that
        ' point falls on chooses the scale GetDouble(129) or GetDouble(48).
        Dim MinX As Double = FlattenedInsoleDup.GetBoundingBox(True).Min.X
        Dim MaxX As Double = FlattenedInsoleDup.GetBoundingBox(True).Max.X
        Dim MidX As Double = MinX + (MaxX - FlattenedInsoleDup.GetBoundingBox(True).Min.X) / NumericConstants.GetDouble(1)
        Dim BallX As Double = FlattenedBallLineCurveDup.PointAt(FlattenedBallLineCurveDup.GetLength() / NumericConstants.GetDouble(1)).X
        Dim scale As Double

        If BallX < MidX Then
            scale = NumericConstants.GetDouble(129)
        Else
            scale = NumericConstants.GetDouble(48)
        End If

        ' The scale is about the world origin, so it moves the curves as well as resizing them.
        ' The back, front and outline curves are touched only in outline mode, because GradeInsole
        ' leaves them Nothing otherwise.
        Dim SMFX As Transform = Transform.Scale(Point3d.Origin, scale)
        FlattenedInsoleDup.Transform(SMFX)
        FlattenedBallLineCurveDup.Transform(SMFX)
        If GradeOutline Then
            BackLineCurveDup.Transform(SMFX)
            FrontLineCurveDup.Transform(SMFX)
            LastOutlineFlattenedDup.Transform(SMFX)
        End If
        Dim ObjectAtts As New ObjectAttributes
        ' The ids from the previous call are deleted first, so only one set of placed curves
        ' exists at a time. In other-party mode nothing is added back.
        doc.Objects.Delete(BallLineCurveGuid, True)
        doc.Objects.Delete(InsoleCurveGuid, True)
        If GradeOutline Then
            doc.Objects.Delete(LastOutlineFlattenedGuid, True)
            doc.Objects.Delete(BackLineCurveGuid, True)
            doc.Objects.Delete(FrontLineCurveGuid, True)
        End If
        ' Without outline mode, the insole and the ball line are added, with a script run between
        ' them. With outline mode, the outline, back, front and ball lines are added; the ball
        ' line reuses the attributes, and so the name, just set for the front line.
        If GradeOtherParty = False Then
            If GradeOutline = False Then
                InsoleCurveGuid = doc.Objects.AddCurve(FlattenedInsoleDup)
                doc.Views.Redraw()
                RhinoApp.RunScript(StringTable.GetString(41047), False)
                BallLineCurveGuid = doc.Objects.AddCurve(FlattenedBallLineCurveDup, ObjectAtts)
            Else
                RhinoApp.RunScript(StringTable.GetString(47644), False)
                LastOutlineFlattenedGuid = doc.Objects.AddCurve(LastOutlineFlattenedDup, ObjectAtts)
                doc.Views.Redraw()
                ObjectAtts.Name = StringTable.GetString(47488)
                BackLineCurveGuid = doc.Objects.AddCurve(BackLineCurveDup, ObjectAtts)
                ObjectAtts.Name = StringTable.GetString(47513)
                FrontLineCurveGuid = doc.Objects.AddCurve(FrontLineCurveDup, ObjectAtts)
                BallLineCurveGuid = doc.Objects.AddCurve(FlattenedBallLineCurveDup, ObjectAtts)
            End If
        End If

        doc.Views.Redraw()
        ' The view is looked up by title, case-sensitively, and a missing view makes the Size
        ' assignment throw. Its pixel size comes from two fixed lengths, each the factor
        ' GetDouble(52) times the length divided by GetDouble(197), rounded to whole pixels.
        Dim rhinoView As RhinoView = doc.Views.Find(StringTable.GetString(46822), True)
        Dim ConstFeetScaleAtop As Double = NumericConstants.GetDouble(52)
        Dim MPStatic As Double = NumericConstants.GetDouble(220)
        Dim ExtendedMPLength As Double = NumericConstants.GetDouble(221)
        Dim XUnitScale As Integer = CInt(Math.Round(ConstFeetScaleAtop * ExtendedMPLength / NumericConstants.GetDouble(197), 0))
        Dim YUnitScale As Integer = CInt(Math.Round(ConstFeetScaleAtop * MPStatic / NumericConstants.GetDouble(197), 0))
        Dim WindowSize As Size = New Size(XUnitScale, YUnitScale)
        rhinoView.Size = WindowSize
        doc.Views.ActiveView.ActiveViewport.Size = rhinoView.Size
        ' BB and Centroid describe the insole after the scale above; GradeInsole uses BB to place
        ' its label.
        BB = FlattenedInsoleDup.GetBoundingBox(True)
        Centroid = Point3d.Add(BB.Max, BB.Min) / 2

        ' The zoom box has a fixed size, centred on the insole: ExtendedMPLength and MPStatic,
        ' each divided by GetDouble(1), on each side. The ZoomExtents calls in GradeInsole reframe
        ' the view again before each page is captured.
        Dim ZoomBox As New BoundingBox(Centroid.X - ExtendedMPLength / NumericConstants.GetDouble(1), Centroid.Y - MPStatic / NumericConstants.GetDouble(1), Centroid.Z - NumericConstants.GetDouble(21), Centroid.X + ExtendedMPLength / NumericConstants.GetDouble(1), Centroid.Y + MPStatic / NumericConstants.GetDouble(1), Centroid.Z + NumericConstants.GetDouble(21))
        doc.Views.ActiveView.ActiveViewport.ZoomBoundingBox(ZoomBox)
        Dim FrustumViewport As RhinoViewport = rhinoView.ActiveViewport
        Dim LeftL As Double = 0
        Dim RightM As Double = 0
        Dim BottomB As Double = 0
        Dim TopT As Double = 0
        Dim NearN As Double = NumericConstants.GetDouble(13)
        Dim FarF As Double = NumericConstants.GetDouble(13)
        ' The frustum of the found view gives its visible width and height. The height-based
        ' factor is computed and then replaced by the width-based one, so only the width sets
        ' ConstFeetScaleAtop.
        FrustumViewport.GetFrustum(LeftL, RightM, BottomB, TopT, NearN, FarF)
        Dim SWidth As Double = RightM - LeftL
        Dim SHeight As Double = TopT - BottomB
        ConstFeetScaleAtop = YUnitScale / (SHeight / NumericConstants.GetDouble(197))
        ConstFeetScaleAtop = XUnitScale / (SWidth / NumericConstants.GetDouble(197))
        ' That factor turns the two fixed lengths into the capture size in pixels and is passed to
        ' ViewCaptureSettings as its dots per inch. The margins are set to GetDouble(13)
        ' millimetres, and the printable area is maximized.
        Dim ScreenHeight As Double = Math.Round(ConstFeetScaleAtop * (MPStatic / NumericConstants.GetDouble(197)), 0)
        Dim ScreenWidth As Double = Math.Round(ConstFeetScaleAtop * (ExtendedMPLength / NumericConstants.GetDouble(197)), 0)
        Dim CaptureSize As Size = New Size(CInt(ScreenWidth), CInt(ScreenHeight))
        Settings = New ViewCaptureSettings(rhinoView, CaptureSize, ConstFeetScaleAtop)
        Settings.SetMarginBounds(UnitSystem.Millimeters, NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13))
        Settings.WireThicknessScale = NumericConstants.GetDouble(21)
        Settings.MaximizePrintableArea()

        Dim BBRObjMax As Double
        Dim BBRObjMin As Double
        Dim BBLPoint As Double
        Dim BBRPoint As Double
        Dim LMax1 As Point3d
        Dim LMax2 As Point3d
        Dim Pline As LinearDimension
        Dim lp As NurbsCurve
        Dim foropacity As Surface
        Dim ptIntersection As Point3d() = Nothing
        ' Outline mode replaces the stored length and width dimensions. The length dimension
        ' stands at the outline's largest X and spans its Y extent; BBLPoint holds that largest X
        ' and BBRPoint the smallest. Its text is the rounded distance plus a suffix: Y from −42.3
        ' to 51.8 gives 94.1, shown as 94.
        If GradeOutline Then
            doc.Objects.Delete(BrariRexPlugIn.Instance.LengthDimensionGuid, True)
            BBRObjMax = LastOutlineFlattenedDup.GetBoundingBox(True).Max.Y
            BBRObjMin = LastOutlineFlattenedDup.GetBoundingBox(True).Min.Y
            BBLPoint = LastOutlineFlattenedDup.GetBoundingBox(True).Max.X
            BBRPoint = LastOutlineFlattenedDup.GetBoundingBox(True).Min.X

            LMax1 = New Point3d(BBLPoint, BBRObjMin, NumericConstants.GetDouble(13))
            LMax2 = New Point3d(BBLPoint, BBRObjMax, NumericConstants.GetDouble(13))
            Pline = CreateDimension(LMax1, LMax2, Vector3d.ZAxis, (BBRObjMax - BBRObjMin) * NumericConstants.GetDouble(50), New Line(LMax2, LMax1))
            Pline.Text = CStr(Math.Round(LMax1.DistanceTo(LMax2), 0)) & StringTable.GetString(46837)
            ObjectAtts.Name = ""
            BrariRexPlugIn.Instance.LengthDimensionGuid = doc.Objects.AddLinearDimension(Pline, CType(BrariRexPlugIn.Instance.DimensionAttributes, ObjectAttributes))
            doc.Objects.Delete(BrariRexPlugIn.Instance.WidthDimensionGuid, True)

            ' The ball line is extended at both ends by GetDouble(12) as straight lines, extruded
            ' along Z and shifted along Z by GetDouble(43). The first two points where the outline
            ' crosses that surface set the width dimension, so fewer than two crossings make the
            ' indexing throw.
            lp = FlattenedBallLineCurveDup.Extend(CurveEnd.Both, NumericConstants.GetDouble(12), CurveExtensionStyle.Line).ToNurbsCurve()
            foropacity = Surface.CreateExtrusion(lp, New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(75)))
            foropacity.Translate(New Vector3d(NumericConstants.GetDouble(13), NumericConstants.GetDouble(13), NumericConstants.GetDouble(43)))
            Dim WidthLine As LinearDimension
            Dim PlacementPoint As Point3d
            Dim PlacementPlane As Plane
            Dim OffSetCurve As Curve() = Nothing
            Intersection.CurveBrep(LastOutlineFlattenedDup, foropacity.ToBrep(), NumericConstants.GetDouble(16), OffSetCurve, ptIntersection)
            LMax1 = ptIntersection(0)
            LMax2 = ptIntersection(1)

            WidthLine = CreateDimension(LMax1, LMax2, Vector3d.ZAxis, NumericConstants.GetDouble(13), New Line(LMax2, LMax1))
            WidthLine.Text = CStr(Math.Round(LMax1.DistanceTo(LMax2), 0)) & StringTable.GetString(46837)
            BrariRexPlugIn.Instance.WidthDimensionGuid = doc.Objects.AddLinearDimension(WidthLine, CType(BrariRexPlugIn.Instance.DimensionAttributes, ObjectAttributes))

            ' Finally, all five curve arguments are projected in place onto a horizontal plane
            ' through the middle of the outline's X range. This happens after the curves were
            ' added to the document and after the capture settings were built.
            PlacementPoint = New Point3d((BBRPoint + BBLPoint) / NumericConstants.GetDouble(1), NumericConstants.GetDouble(13), NumericConstants.GetDouble(13))
            PlacementPlane = New Plane(PlacementPoint, Vector3d.ZAxis)
            SMFX = Transform.PlanarProjection(PlacementPlane)
            FlattenedInsoleDup.Transform(SMFX)
            FlattenedBallLineCurveDup.Transform(SMFX)
            BackLineCurveDup.Transform(SMFX)
            FrontLineCurveDup.Transform(SMFX)
            LastOutlineFlattenedDup.Transform(SMFX)
        End If
    End Sub
End Class
