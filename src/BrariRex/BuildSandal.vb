' Builds a solid sandal body from the current insert and adds it to the Rhino document. After the
' guard checks, a surface is patched over the insert's mesh and bounded by the insert curve. A
' side profile and a flat outline are extruded, the three surfaces are split against each other,
' and one piece of each is kept by comparing bounding boxes. The kept pieces are joined into one
' brep. The outline is then cut into two sides, a slot segment is trimmed from each side, and a
' closed cutter is built around each slot and subtracted from the body. Most calls take element 0
' of a returned array, so each operation must give at least one result.
Imports Rhino
Imports Rhino.Commands
Imports Rhino.DocObjects
Imports Rhino.Input
Imports Rhino.Geometry
Imports Rhino.Geometry.Intersect

Namespace BrariRex
<System.Runtime.InteropServices.Guid("73292e56-3221-4058-a02b-86240a62f954")> _
Public Class BuildSandal
    Inherits Rhino.Commands.Command

    ''' <summary>
    ''' Holds the most recently constructed command; each construction overwrites it, and Instance
    ''' returns Nothing until the constructor has run.
    ''' </summary>
    Private Shared _instance As BuildSandal
    Public Sub New()
        _instance = Me
    End Sub

    ''' <summary>The only instance of this command.</summary>
    Public Shared ReadOnly Property Instance() As BuildSandal
        Get
            Return _instance
        End Get
    End Property

    ''' <returns>The command name as it appears on the Rhino command line.</returns>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return "BuildSandal"
        End Get
    End Property

    ''' <summary>
    ''' Returns Failure only from the two guard checks; otherwise it adds exactly one brep to the
    ''' document and returns Success, while any empty result array surfaces as an exception.
    ''' </summary>
    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Result

        ' The sign-in check comes before anything that reads plug-in state, so an unsigned session
        ' stops here with only the warning shown.
        If Not SingletonHolder471.IsSignedIn(SingletonHolder455.GetPlugIn()) Then
            SingletonHolder472.ShowSignInWarning(SingletonHolder455.GetPlugIn())
            Return Result.Failure
        End If
        ' These two UI calls run before the CAD-file check, so they take effect even when the
        ' command then fails on a missing file.
        SingletonHolder473.SetTaskDialogMode(SingletonHolder455.GetPlugIn(), False)
        SingletonHolder475.SetEnabled(SingletonHolder474.GetPanel(SingletonHolder455.GetPlugIn().m_UserControl), True)
        If SingletonHolder477.IsMissing(SingletonHolder476.GetCadFile(SingletonHolder455.GetPlugIn())) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(26263), MsgBoxStyle.OkOnly, Nothing)
            Return Result.Failure
        End If

        '----------------
        'Last and insert curve
        '----------------
        Dim Last_Mesh As Mesh
        ' Only the first mesh produced from the insert's brep takes part in the patch; any further
        ' meshes from the same brep are ignored.
        Last_Mesh = MeshFactory.CreateFromBrep(BrepConverter.GetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())))(0)
        Dim Insert_Curve As NurbsCurve
        ' The rebuild arguments used here are the same as those used for the trimmed edge and for
        ' the flattened outline, so the curves stay comparable; changing them in one place only
        ' makes the curves differ.
        Insert_Curve = CurveOffsetter.Rebuild(InsertCurveReader.GetCurve(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())), IntTable.GetInt(36), 3, False)

        Dim input_geometry(1) As GeometryBase
        input_geometry(0) = Last_Mesh
        input_geometry(1) = Insert_Curve
        Dim Patch_Brep As Brep
        ' The untrimmed patch (fifth argument False) is later used as a splitter and as the source
        ' of the body's top face.
        Patch_Brep = BrepBuilder.CreatePatch(input_geometry, Nothing, IntTable.GetInt(15), IntTable.GetInt(15), False, True, _
            IntTable.GetDouble(53), IntTable.GetDouble(21), IntTable.GetDouble(21), New Boolean(3) {}, IntTable.GetDouble(16))

        Dim input_geometry_trimmed(1) As GeometryBase
        input_geometry_trimmed(0) = Last_Mesh
        input_geometry_trimmed(1) = Insert_Curve
        Dim Trimmed_Patch As Brep
        ' The same inputs as the untrimmed patch, but with the fifth argument True; this trimmed
        ' patch is used only to supply its boundary edge.
        Trimmed_Patch = BrepBuilder.CreatePatch(input_geometry_trimmed, Nothing, IntTable.GetInt(15), IntTable.GetInt(15), True, True, _
            IntTable.GetDouble(53), IntTable.GetDouble(21), IntTable.GetDouble(21), New Boolean(3) {}, IntTable.GetDouble(16))

        ' Insert_Curve is replaced by the first naked edge of the trimmed patch, so the outline
        ' below follows that edge rather than the insert curve read earlier; a patch with several
        ' boundary loops contributes only one.
        Insert_Curve = CurveOffsetter.Rebuild(CurveListAccess.GetItem(NakedEdgeReader.GetEdges(Trimmed_Patch), 0), IntTable.GetInt(36), 3, False)

        '--------------------
        'Profile of the sandal
        '--------------------
        Dim Slot_Offset As Integer = IntTable.GetInt(11)
        Dim Line_Start_X As Double = IntTable.GetDouble(51)
        Dim Line_Start_Y As Double = IntTable.GetDouble(13)
        ' The line sits below the origin by the slot offset plus the insert length; with
        ' Slot_Offset 5 and a length of 20, z is -25.
        Dim Line_Start_Z As Double = 0 - Slot_Offset - InsertLengthReader.GetLength(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn()))
        Dim Work_Point As Point3d = PointReader.GetEnd(InsertCurveReaderA.GetCurve(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())))
        ' The end z repeats the start z expression, which keeps the line level; if only one of the
        ' two is edited, the line tilts.
        Dim Work_Line As New Line(Line_Start_X, Line_Start_Y, Line_Start_Z, PointXReader2.GetX(Work_Point), IntTable.GetDouble(13), _
                                  0 - Slot_Offset - InsertLengthReader.GetLength(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())))
        Dim Ref_End_Curve As NurbsCurve = CurveConverter2.ToNurbsCurve(Work_Line)

        Dim Last_Face As Surface
        ' Only the first face of the insert brep is searched for the point nearest the outline
        ' start.
        Last_Face = FaceExtractor.GetFace(BrepAccess.GetFaces(BrepConverter.GetBrep(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn()))), 0)
        Dim U_Param As Double = 0
        Dim V_Param As Double = 0
        ' U_Param and V_Param are filled by reference here and then give the spot where the normal
        ' is taken.
        SurfaceClosestPointSetter.ClosestPoint(Last_Face, AnchorPointReader.GetStart(InsertOutlineReader.GetOutline(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn()))), U_Param, V_Param)
        Dim Face_Normal As Vector3d = VectorOps.NormalAt(Last_Face, U_Param, V_Param)
        ' Normalization is skipped when the angle test does not pass, so the raw normal length
        ' then multiplies the offset distance computed below.
        If VectorAngleCalculator.Angle(Face_Normal, NullVectorSource.GetVector()) > IntTable.GetDouble(13) Then VectorNormalizer.Normalize(Face_Normal)
        ' Keeps the normal's x and z but replaces y with the same table value used as y for the
        ' reference line, so the heel offset stays in the line's y plane.
        Dim Flat_Normal As New Vector3d(VectorAxisClassifierA.GetX(Face_Normal), IntTable.GetDouble(13), VectorAxisClassifierC.GetZ(Face_Normal))
        Dim Direction As New Vector3d(Flat_Normal)
        ' The offset distance is the insert length plus one table value minus another, applied
        ' along the flattened normal.
        Dim Offset_Vector As Vector3d = VectorScaler3.Scale(InsertLengthReader.GetLength(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())) + IntTable.GetDouble(24) - IntTable.GetDouble(58), Direction)
        Dim Heel_Point As Point3d = MidpointCalculator.Offset(AnchorPointReader.GetStart(InsertOutlineReader.GetOutline(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn()))), Offset_Vector)

        Dim Slot_Points(1) As Point3d
        Slot_Points(0) = AnchorPointReader.GetStart(Ref_End_Curve)
        Slot_Points(1) = Heel_Point
        Dim Heel_Curve As Curve
        ' The heel curve is interpolated from the reference line's start point to the heel point,
        ' so it joins the line at a shared endpoint; the end tangent is a zero vector.
        Heel_Curve = CurveInterpolator.Interpolate(Slot_Points, 3, CurveKnotStyle.Chord, DefaultPlaneFactory.GetTangent(), New Vector3d())
        ' Extends the heel end in a straight line so that the profile reaches past the heel point.
        Heel_Curve = CurveExtender.Extend(Heel_Curve, CurveEnd.End, IntTable.GetDouble(38), CurveExtensionStyle.Line)

        Dim Profile_Curves(1) As Curve
        Profile_Curves(0) = Ref_End_Curve
        Profile_Curves(1) = Heel_Curve
        Dim Profile_Curve As NurbsCurve
        ' Only the first curve of the join result is used, which relies on the two curves meeting
        ' at their shared start point.
        Profile_Curve = CurveConverter4.ToNurbsCurve(CurveArrayJoiner.Join(Profile_Curves)(0))
        Dim Profile_Brep As Brep
        ' The profile is swept along y and the insert outline along z, with the same table length;
        ' each is then shifted along its own sweep axis by the same table amount.
        Profile_Brep = BrepSelector2.FromSurface(SurfaceExtruder.Extrude(Profile_Curve, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(20), IntTable.GetDouble(13))))
        GeometryMover.Translate(Profile_Brep, IntTable.GetDouble(13), IntTable.GetDouble(65), IntTable.GetDouble(13))

        '--------------------
        'Outline of the insert
        '--------------------
        Dim Outline_Curve As Curve
        ' The trimmed-patch edge is flattened onto the PlaneFactory2 plane before it is rebuilt
        ' and extruded; the slot curves later come from this flat curve.
        Outline_Curve = CurveFactory.ProjectToPlane(Insert_Curve, PlaneFactory2.GetPlane())
        Outline_Curve = CurveOffsetter.Rebuild(Outline_Curve, IntTable.GetInt(36), 3, False)
        Dim Outline_Brep As Brep
        Outline_Brep = BrepSelector2.FromSurface(SurfaceExtruder.Extrude(Outline_Curve, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(20))))
        GeometryMover.Translate(Outline_Brep, IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(65))

        '--------------------
        'Split and keep the parts of the sandal
        '--------------------
        Dim Work_Box As BoundingBox
        ' Only the first two split pieces are compared, and the one whose bounding-box top is
        ' lower is kept; for example, tops at 10 and 4 keep piece 1, and equal tops also keep
        ' piece 1.
        Dim Outline_Parts As Brep() = BrepSplitter.Split(Outline_Brep, Patch_Brep, IntTable.GetDouble(16))
        Work_Box = BoundingBoxFactory.GetBoundingBox(Outline_Parts(0), True)
        Work_Point = BoundingBoxCurveReader.GetMax(Work_Box)
        Dim Outline_Part_Z As Double = CoordinateZ.GetZ(Work_Point)
        Work_Box = BoundingBoxFactory.GetBoundingBox(Outline_Parts(1), True)
        Work_Point = BoundingBoxCurveReader.GetMax(Work_Box)
        Dim Lower_Outline_Part As Brep
        If Outline_Part_Z < CoordinateZ.GetZ(Work_Point) Then
            Lower_Outline_Part = Outline_Parts(0)
        Else
            Lower_Outline_Part = Outline_Parts(1)
        End If

        ' The lower outline piece is split by the profile, and the piece with the higher top z
        ' becomes the side wall; a tie keeps piece 1.
        Dim Body_Parts As Brep() = BrepSplitter.Split(Lower_Outline_Part, Profile_Brep, IntTable.GetDouble(16))
        Work_Box = BoundingBoxFactory.GetBoundingBox(Body_Parts(0), True)
        Work_Point = BoundingBoxCurveReader.GetMax(Work_Box)
        Dim Body_Part_Z As Double = CoordinateZ.GetZ(Work_Point)
        Work_Box = BoundingBoxFactory.GetBoundingBox(Body_Parts(1), True)
        Work_Point = BoundingBoxCurveReader.GetMax(Work_Box)
        Dim Body_Side As Brep
        If Body_Part_Z > CoordinateZ.GetZ(Work_Point) Then
            Body_Side = Body_Parts(0)
        Else
            Body_Side = Body_Parts(1)
        End If

        ' The profile is split by the outline, and the piece whose bounding box reaches less far
        ' in x becomes the bottom; a tie keeps piece 1.
        Dim Profile_Parts As Brep() = BrepSplitter.Split(Profile_Brep, Outline_Brep, IntTable.GetDouble(16))
        Work_Box = BoundingBoxFactory.GetBoundingBox(Profile_Parts(0), True)
        Work_Point = BoundingBoxCurveReader.GetMax(Work_Box)
        Dim Profile_Part_X As Double = PointXReader2.GetX(Work_Point)
        Work_Box = BoundingBoxFactory.GetBoundingBox(Profile_Parts(1), True)
        Work_Point = BoundingBoxCurveReader.GetMax(Work_Box)
        Dim Body_Bottom As Brep
        If Profile_Part_X < PointXReader2.GetX(Work_Point) Then
            Body_Bottom = Profile_Parts(0)
        Else
            Body_Bottom = Profile_Parts(1)
        End If

        ' The untrimmed patch is split by the outline, and the piece with the smaller maximum x
        ' becomes the top, using the same tie rule as the bottom.
        Dim Patch_Parts As Brep() = BrepSplitter.Split(Patch_Brep, Outline_Brep, IntTable.GetDouble(16))
        Work_Box = BoundingBoxFactory.GetBoundingBox(Patch_Parts(0), True)
        Work_Point = BoundingBoxCurveReader.GetMax(Work_Box)
        Dim Patch_Part_X As Double = PointXReader2.GetX(Work_Point)
        Work_Box = BoundingBoxFactory.GetBoundingBox(Patch_Parts(1), True)
        Work_Point = BoundingBoxCurveReader.GetMax(Work_Box)
        Dim Body_Top As Brep
        If Patch_Part_X < PointXReader2.GetX(Work_Point) Then
            Body_Top = Patch_Parts(0)
        Else
            Body_Top = Patch_Parts(1)
        End If

        Dim Body_Pieces(2) As Brep
        Body_Pieces(0) = Body_Side
        Body_Pieces(1) = Body_Top
        Body_Pieces(2) = Body_Bottom
        ' The side, top and bottom are joined, and only the first joined brep is kept, so the
        ' three pieces must meet within the tolerance to give a single body.
        Dim Sandal_Brep As Brep = BrepJoiner.Join(Body_Pieces, IntTable.GetDouble(16))(0)

        '--------------------
        'Split the outline into its two sides
        '--------------------
        Dim Outline_Intersections As CurveIntersections = CurvePlaneIntersector.Intersect(Outline_Curve, CurveOptionFactory.GetPlane(), IntTable.GetDouble(16))
        Dim Start_Param As Double = 0
        Dim End_Param As Double = 0
        CurveParameterFinder.ClosestPoint(Outline_Curve, IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(Outline_Intersections, 0)), Start_Param)
        CurveParameterFinder.ClosestPoint(Outline_Curve, IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(Outline_Intersections, 1)), End_Param)
        ' Moving the seam to the first hit makes the closed curve start there, so the split at the
        ' two parameters gives two sides rather than three pieces.
        ParameterSetter.ChangeSeam(Outline_Curve, Start_Param)
        Dim Split_Params(1) As Double
        Split_Params(0) = Start_Param
        Split_Params(1) = End_Param
        ' Each half's bounding-box minimum y decides which half is lower; on equal minimums, piece
        ' 1 is treated as the lower side.
        Dim Outline_Halves As Curve() = CurveSplitter2.Split(Outline_Curve, Split_Params)
        Work_Box = BoundingBoxFactory.GetBoundingBox(Outline_Halves(0), False)
        Work_Point = BoundingBoxMin.GetMin(Work_Box)
        Dim Outline_Half_Y As Double = PointYReader2.GetY(Work_Point)
        Work_Box = BoundingBoxFactory.GetBoundingBox(Outline_Halves(1), False)
        Work_Point = BoundingBoxMin.GetMin(Work_Box)
        Dim Lower_Side As NurbsCurve
        Dim Upper_Side As NurbsCurve
        If Outline_Half_Y < PointYReader2.GetY(Work_Point) Then
            ' DirectCast requires the split pieces to be NurbsCurve instances, and throws
            ' InvalidCastException otherwise.
            Lower_Side = DirectCast(Outline_Halves(0), NurbsCurve)
            Upper_Side = DirectCast(Outline_Halves(1), NurbsCurve)
        Else
            Lower_Side = DirectCast(Outline_Halves(1), NurbsCurve)
            Upper_Side = DirectCast(Outline_Halves(0), NurbsCurve)
        End If

        Work_Point = PointReader.GetEnd(Upper_Side)
        Dim Upper_End_X As Double = PointXReader2.GetX(Work_Point)
        Work_Point = AnchorPointReader.GetStart(Upper_Side)
        ' Each side is reversed when its end x exceeds its start x, so both sides run from larger
        ' x to smaller x; a side from x 0 to 100 is reversed, while one from 100 to 0 is left
        ' alone. The reverse call's result is not kept, so it must act on the curve itself.
        If Upper_End_X > PointXReader2.GetX(Work_Point) Then CurveDisposer.Reverse(Upper_Side)
        Work_Point = PointReader.GetEnd(Lower_Side)
        Dim Lower_End_X As Double = PointXReader2.GetX(Work_Point)
        Work_Point = AnchorPointReader.GetStart(Lower_Side)
        If Lower_End_X > PointXReader2.GetX(Work_Point) Then CurveDisposer.Reverse(Lower_Side)

        '--------------------
        'Slot on the upper side
        '--------------------
        Work_Point = AnchorPointReader.GetStart(InsertCurveReaderB.GetCurve(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())))
        Dim Upper_Cut_X As Double = PointXReader2.GetX(Work_Point)
        ' A vertical cut line at the start x of the InsertCurveReaderB curve is placed across the
        ' side in y; its first hit on the upper side gives Start_Param.
        Dim Cut_Line As New Line(Upper_Cut_X, IntTable.GetDouble(39), IntTable.GetDouble(13), Upper_Cut_X, IntTable.GetDouble(17), IntTable.GetDouble(13))
        CurveParameterFinder.ClosestPoint(Upper_Side, IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(Cut_Line), Upper_Side, IntTable.GetDouble(16), IntTable.GetDouble(16)), 0)), Start_Param)
        Work_Point = AnchorPointReader.GetStart(InsertCurveReaderA.GetCurve(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())))
        ' The end cut sits at the InsertCurveReaderA start x plus the settings scale times a table
        ' value, so a larger scale pushes it further along x.
        Dim Upper_End_Cut_X As Double = PointXReader2.GetX(Work_Point) + ScaleCalculator.GetScale(SingletonHolder479.GetSettings(SingletonHolder455.GetPlugIn())) * IntTable.GetDouble(15)
        Dim End_Line As New Line(Upper_End_Cut_X, IntTable.GetDouble(39), IntTable.GetDouble(13), Upper_End_Cut_X, IntTable.GetDouble(17), IntTable.GetDouble(13))
        CurveParameterFinder.ClosestPoint(Upper_Side, IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(End_Line), Upper_Side, IntTable.GetDouble(16), IntTable.GetDouble(16)), 0)), End_Param)
        ' The first trim only bounds the search. End_Param is then reset to the point a fixed
        ' table arc length along that piece, and the second trim yields a slot of that length
        ' starting at the first cut, provided the first piece is at least that long.
        Dim Upper_Slot As Curve = CurveTrimmer.Trim(Upper_Side, Start_Param, End_Param)
        CurveParameterFinder.ClosestPoint(Upper_Side, CurveParameterPoint.PointAtLength(Upper_Slot, IntTable.GetDouble(66)), End_Param)
        Upper_Slot = CurveTrimmer.Trim(Upper_Side, Start_Param, End_Param)

        '--------------------
        'Slot on the lower side
        '--------------------
        Work_Point = PointReader.GetEnd(InsertCurveReaderB.GetCurve(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())))
        Dim Lower_Cut_X As Double = PointXReader2.GetX(Work_Point)
        Cut_Line = New Line(Lower_Cut_X, IntTable.GetDouble(39), IntTable.GetDouble(13), Lower_Cut_X, IntTable.GetDouble(17), IntTable.GetDouble(13))
        CurveParameterFinder.ClosestPoint(Lower_Side, IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(Cut_Line), Lower_Side, IntTable.GetDouble(16), IntTable.GetDouble(16)), 0)), Start_Param)
        Work_Point = PointReader.GetEnd(InsertCurveReaderC.GetCurve(SingletonHolder457.GetInsert(SingletonHolder455.GetPlugIn())))
        Dim Lower_End_Cut_X As Double = PointXReader2.GetX(Work_Point) + ScaleCalculator.GetScale(SingletonHolder479.GetSettings(SingletonHolder455.GetPlugIn())) * IntTable.GetDouble(15)
        End_Line = New Line(Lower_End_Cut_X, IntTable.GetDouble(39), IntTable.GetDouble(13), Lower_End_Cut_X, IntTable.GetDouble(17), IntTable.GetDouble(13))
        CurveParameterFinder.ClosestPoint(Lower_Side, IntersectionPointReader.GetPointA(CurveIntersectionAccess.GetItem(CurveIntersector.Intersect(CurveConverter2.ToNurbsCurve(End_Line), Lower_Side, IntTable.GetDouble(16), IntTable.GetDouble(16)), 0)), End_Param)
        Dim Lower_Slot As Curve = CurveTrimmer.Trim(Lower_Side, Start_Param, End_Param)
        CurveParameterFinder.ClosestPoint(Lower_Side, CurveParameterPoint.PointAtLength(Lower_Slot, IntTable.GetDouble(66)), End_Param)
        Lower_Slot = CurveTrimmer.Trim(Lower_Side, Start_Param, End_Param)

        '--------------------
        'Cutter for the upper slot
        '--------------------
        Dim Inner_Offset As Curve
        Dim Outer_Offset As Curve
        Dim End_Cap As NurbsCurve
        Dim Start_Cap As NurbsCurve
        Dim Slot_Outline As NurbsCurve
        Dim Slot_Bottom As Brep
        Dim Slot_Top As GeometryBase
        Dim Slot_Wall As Brep
        ' Two in-plane offsets of the slot at different table distances form the inner and outer
        ' walls; only the first curve of each offset result is used.
        Inner_Offset = CurveOffsetHelper.Offset(Upper_Slot, PlaneFactory2.GetPlane(), IntTable.GetDouble(59), IntTable.GetDouble(16), CurveOffsetCornerStyle.Round)(0)
        Outer_Offset = CurveOffsetHelper.Offset(Upper_Slot, PlaneFactory2.GetPlane(), IntTable.GetDouble(67), IntTable.GetDouble(16), CurveOffsetCornerStyle.Round)(0)
        ' Straight caps join matching ends of the two offsets, so the four curves can join into
        ' one closed loop.
        Work_Line = New Line(PointReader.GetEnd(Inner_Offset), PointReader.GetEnd(Outer_Offset))
        End_Cap = CurveConverter2.ToNurbsCurve(Work_Line)
        Work_Line = New Line(AnchorPointReader.GetStart(Inner_Offset), AnchorPointReader.GetStart(Outer_Offset))
        Start_Cap = CurveConverter2.ToNurbsCurve(Work_Line)
        Dim Upper_Slot_Edges(3) As Curve
        Upper_Slot_Edges(0) = Inner_Offset
        Upper_Slot_Edges(1) = Outer_Offset
        Upper_Slot_Edges(2) = End_Cap
        Upper_Slot_Edges(3) = Start_Cap
        Slot_Outline = CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(Upper_Slot_Edges, IntTable.GetDouble(16))(0))
        Dim Upper_Patch_Input(0) As GeometryBase
        Upper_Patch_Input(0) = Slot_Outline
        ' The closed loop is filled to make the cutter floor; a copy moved up by the extrusion
        ' length becomes its lid.
        Slot_Bottom = PatchBuilder.CreatePatch(Upper_Patch_Input, Nothing, IntTable.GetDouble(16))
        Slot_Top = ShellHolder013.Duplicate(Slot_Bottom)
        ' The wall is extruded by the same vector that moves the lid, so floor, wall and lid meet
        ' and join into a closed cutter.
        Slot_Wall = BrepSelector2.FromSurface(SurfaceExtruder.Extrude(Slot_Outline, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(20))))
        SurfaceSetter.Translate(Slot_Top, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(20)))
        Dim Upper_Slot_Parts(2) As Brep
        Upper_Slot_Parts(0) = Slot_Bottom
        Upper_Slot_Parts(1) = DirectCast(Slot_Top, Brep)
        Upper_Slot_Parts(2) = Slot_Wall
        Dim Upper_Cutter As Brep = BrepJoiner.Join(Upper_Slot_Parts, IntTable.GetDouble(16))(0)
        ' The cutter starts in the same plane as the outline extrusion and receives the same
        ' extrusion and shift, so it spans the same z range as the outline extrusion.
        GeometryMover.Translate(Upper_Cutter, IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(65))

        '--------------------
        'Cutter for the lower slot
        '--------------------
        Inner_Offset = CurveOffsetHelper.Offset(Lower_Slot, PlaneFactory2.GetPlane(), IntTable.GetDouble(68), IntTable.GetDouble(16), CurveOffsetCornerStyle.Round)(0)
        Outer_Offset = CurveOffsetHelper.Offset(Lower_Slot, PlaneFactory2.GetPlane(), IntTable.GetDouble(53), IntTable.GetDouble(16), CurveOffsetCornerStyle.Round)(0)
        Work_Line = New Line(PointReader.GetEnd(Inner_Offset), PointReader.GetEnd(Outer_Offset))
        End_Cap = CurveConverter2.ToNurbsCurve(Work_Line)
        Work_Line = New Line(AnchorPointReader.GetStart(Inner_Offset), AnchorPointReader.GetStart(Outer_Offset))
        Start_Cap = CurveConverter2.ToNurbsCurve(Work_Line)
        Dim Lower_Slot_Edges(3) As Curve
        Lower_Slot_Edges(0) = Inner_Offset
        Lower_Slot_Edges(1) = Outer_Offset
        Lower_Slot_Edges(2) = End_Cap
        Lower_Slot_Edges(3) = Start_Cap
        Slot_Outline = CurveConverter4.ToNurbsCurve(CurveArrayFactory.Join(Lower_Slot_Edges, IntTable.GetDouble(16))(0))
        Dim Lower_Patch_Input(0) As GeometryBase
        Lower_Patch_Input(0) = Slot_Outline
        Slot_Bottom = PatchBuilder.CreatePatch(Lower_Patch_Input, Nothing, IntTable.GetDouble(16))
        Slot_Top = ShellHolder013.Duplicate(Slot_Bottom)
        Slot_Wall = BrepSelector2.FromSurface(SurfaceExtruder.Extrude(Slot_Outline, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(20))))
        SurfaceSetter.Translate(Slot_Top, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(20)))
        Dim Lower_Slot_Parts(2) As Brep
        Lower_Slot_Parts(0) = Slot_Bottom
        Lower_Slot_Parts(1) = DirectCast(Slot_Top, Brep)
        Lower_Slot_Parts(2) = Slot_Wall
        Dim Lower_Cutter As Brep = BrepJoiner.Join(Lower_Slot_Parts, IntTable.GetDouble(16))(0)
        GeometryMover.Translate(Lower_Cutter, IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(65))

        '--------------------
        'Cut both slots out of the sandal
        '--------------------
        Dim Sandal_With_Upper_Slot As Brep = BrepDifference.Compute(Sandal_Brep, Upper_Cutter, IntTable.GetDouble(16))(0)
        Dim Sandal_With_Slots As Brep = BrepDifference.Compute(Sandal_With_Upper_Slot, Lower_Cutter, IntTable.GetDouble(16))(0)
        BrepAdder.Add(DocumentAccess2.GetObjects(doc), Sandal_With_Slots)
        Return Result.Success
    End Function

End Class
End Namespace
