' Rhino command that builds a shank-board brep from the current last and adds it to the document.
' It needs an active last and a last object whose end point check passes. It patches a surface
' over the last's mesh and offsets it twice, once by the last offset and once by that plus the
' heel offset. It then extends and joins the last's mid, upper and plane-trimmed sole surfaces,
' slices a band out of the join between the two offsets, and trims the band and both offsets with
' cutters extruded from a line between the last's bottom corners. Each split keeps one of two
' pieces by comparing bounding-box centers or minimum corners, and the kept pieces are joined and
' capped into the board.
Imports System.Text
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.UI


Namespace BrariRex
<System.Runtime.InteropServices.Guid("cdc5140a-d6f5-469d-bfe1-7392894744f8"), _
 CommandStyle(Style.ScriptRunner)> _
Public Class CreateShankBoard
    Inherits Command

    Private Shared _instance As CreateShankBoard
    ''' <summary>
    ''' Each construction overwrites the shared field, so Instance returns the most recently
    ''' constructed command object, or Nothing before any exists.
    ''' </summary>
    Public Sub New()
        _instance = Me
    End Sub

    '''<summary>The only instance of the CreateShankBoard command.</summary>
    Public Shared ReadOnly Property Instance() As CreateShankBoard
        Get
            Return _instance
        End Get
    End Property

    ''' <summary>
    ''' The command name comes from the string table instead of a literal.
    ''' </summary>
    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.GetString(54040)
        End Get
    End Property


    ''' <summary>
    ''' All inputs are read through the shared SingletonHolder455 instance, so the current last and
    ''' last settings must be set before the command runs.
    ''' </summary>
    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Rhino.Commands.Result
        ' With no active last, the display check runs and the command ends with a table-derived
        ' result before touching any geometry.
        If If(SingletonHolder471.HasActiveLast(SingletonHolder455.GetInstance()), 1, 0) = IntTable.GetInt(0) Then
            SingletonHolder472.CheckDisplay(SingletonHolder455.GetInstance())
            Return CType(IntTable.GetInt(1), Result)
        End If

        ' Mesh and surface display flags are updated before the geometry work begins.
        SingletonHolder473.UpdateMeshDisplay(SingletonHolder455.GetInstance(), IntTable.GetInt(0) <> 0)
        SingletonHolder475.UpdateSurfaceDisplay(SingletonHolder474.GetDisplayControl(SingletonHolder455.GetInstance().m_UserControl), IntTable.GetInt(2) <> 0)

        ' A missing end point on the last object shows a message and ends the command without
        ' adding geometry.
        If SingletonHolder477.IsEndPointMissing(SingletonHolder476.GetLastObject(SingletonHolder455.GetInstance())) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(54089), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
            Return CType(IntTable.GetInt(1), Result)
        End If


        Dim CurrentLast As Last = SingletonHolder456.GetCurrentLast(SingletonHolder455.GetInstance())

        ' Only the first mesh produced from the last's brep is used as the patch input.
        Dim SourceMesh As Mesh = MeshFactory.CreateFromBrep(BrepArrayConverter.GetLastBrep(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetInstance())))(IntTable.GetInt(0))

        Dim geo(IntTable.GetInt(2) - 1) As GeometryBase
        geo(IntTable.GetInt(0)) = SourceMesh
        ' A patch surface is fitted through the single mesh in geo; the tolerances and spans come
        ' from the table.
        Dim SubdividedMesh As Brep = BrepBuilder.CreatePatch(geo, Nothing, IntTable.GetInt(16), IntTable.GetInt(16), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetDouble(53), IntTable.GetDouble(21), IntTable.GetDouble(21), New Boolean(IntTable.GetInt(5) - 1) {}, IntTable.GetDouble(16))

        Dim STL, FTL As Brep

        ' The normal of the patch's first face decides the offset sign. With last offset 2 and
        ' heel offset 3, STL is offset by -2 and FTL by -5 when the classifier is above the
        ' threshold, otherwise by +2 and +5, so both offsets land on the same side of the patch in
        ' either face orientation.
        Dim Vector As Vector3d = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(SubdividedMesh), IntTable.GetInt(0)), IntTable.GetDouble(13), IntTable.GetDouble(13))
        If VectorAxisClassifierC.GetValue(Vector) > IntTable.GetDouble(13) Then
            STL = BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(SubdividedMesh), IntTable.GetInt(0)), -SignFlipper.GetLastOffset(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())), IntTable.GetDouble(16)))
            FTL = BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(SubdividedMesh), IntTable.GetInt(0)), -(SignFlipper.GetLastOffset(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())) + HeelOffsetReader.GetOffsetHL(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance()))), IntTable.GetDouble(16)))
        Else
            STL = BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(SubdividedMesh), IntTable.GetInt(0)), SignFlipper.GetLastOffset(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())), IntTable.GetDouble(16)))
            FTL = BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(SubdividedMesh), IntTable.GetInt(0)), SignFlipper.GetLastOffset(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())) + HeelOffsetReader.GetOffsetHL(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())), IntTable.GetDouble(16)))
        End If

        Dim MidNurbs As NurbsSurface = DirectCast(CObj(FaceExtractor.GetFace(BrepAccess.GetFaces(MidSurfaceReader.GetMidSurface(CurrentLast)), IntTable.GetInt(0))), NurbsSurface)
        ' The mid surface is extended at two iso sides by the same length, the last's SVSN value
        ' times a table factor.
        Dim SubDNurbsSurfaceV As Surface = IsoCurveFactory.Extend(MidNurbs, CType(IntTable.GetInt(6), IsoStatus), SingletonHolder468.GetLastSVSN(CurrentLast) * IntTable.GetDouble(15), IntTable.GetInt(0) <> 0)
        SubDNurbsSurfaceV = IsoCurveFactory.Extend(SubDNurbsSurfaceV, CType(IntTable.GetInt(1), IsoStatus), SingletonHolder468.GetLastSVSN(CurrentLast) * IntTable.GetDouble(15), IntTable.GetInt(0) <> 0)

        Dim UpperNurbs As NurbsSurface = DirectCast(CObj(FaceExtractor.GetFace(BrepAccess.GetFaces(UpperSurfaceReader.GetUpperSurface(CurrentLast)), IntTable.GetInt(0))), NurbsSurface)
        ' The upper and sole surfaces are each extended on one iso side by that same length.
        Dim UpperSurfaceV As Surface = IsoCurveFactory.Extend(UpperNurbs, CType(IntTable.GetInt(5), IsoStatus), SingletonHolder468.GetLastSVSN(CurrentLast) * IntTable.GetDouble(15), IntTable.GetInt(0) <> 0)

        Dim SoleNurbs As NurbsSurface = DirectCast(CObj(FaceExtractor.GetFace(BrepAccess.GetFaces(SoleSurfaceReader.GetSoleSurface(CurrentLast)), IntTable.GetInt(0))), NurbsSurface)
        Dim SubDNurbsSurfaceV5 As Surface = IsoCurveFactory.Extend(SoleNurbs, CType(IntTable.GetInt(5), IsoStatus), SingletonHolder468.GetLastSVSN(CurrentLast) * IntTable.GetDouble(15), IntTable.GetInt(0) <> 0)

        ' Both intervals are equal, so the cutting plane surface is square and centered according
        ' to the table bounds on the shank plane.
        Dim Pl As New PlaneSurface(ShankPlaneReader.GetShankBoardPlane(CurrentLast), New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)), New Interval(IntTable.GetDouble(11), IntTable.GetDouble(12)))

        ' The extended sole is split at the shank plane; at least two pieces are indexed below.
        Dim Sole() As Brep = BrepSplitter.Split(BrepSelector2.ToBrep(SubDNurbsSurfaceV5), BrepSelector2.ToBrep(Pl), IntTable.GetDouble(16))

        Dim BoxX As BoundingBox = BoundingBoxFactory.GetBoundingBox(Sole(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        Dim CtrX As Point3d
        CtrX = BoundingBoxCurveReader.GetCenter(BoxX)
        Dim MidX As Double = PointXReader2.GetX(CtrX)
        BoxX = BoundingBoxFactory.GetBoundingBox(Sole(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxCurveReader.GetCenter(BoxX)
        Dim SoleTemp As Brep
        ' The sole piece whose bounding-box center has the larger X is kept. With centers at X =
        ' 40 and X = 15, the first piece is kept.
        If MidX > PointXReader2.GetX(CtrX) Then
            SoleTemp = Sole(IntTable.GetInt(0))
        Else
            SoleTemp = Sole(IntTable.GetInt(2))
        End If

        Dim geoX(IntTable.GetInt(1) - 1) As Brep
        geoX(IntTable.GetInt(0)) = BrepSelector2.ToBrep(SubDNurbsSurfaceV)
        geoX(IntTable.GetInt(2)) = BrepSelector2.ToBrep(UpperSurfaceV)
        geoX(IntTable.GetInt(4)) = SoleTemp
        ' Mid, upper and trimmed sole are joined, and only the first joined brep is used.
        Dim MidSole As Brep = BrepJoiner.JoinBreps(geoX, IntTable.GetDouble(21))(IntTable.GetInt(0))

        Dim MidPart, StlPart, FtlPart As Brep

        ' The joined shell is cut by the first offset, and the piece with the lower bounding-box
        ' center Z is kept.
        Dim CusIntto As Brep() = BrepSplitter.Split(MidSole, STL, IntTable.GetDouble(16))
        BoxX = BoundingBoxFactory.GetBoundingBox(CusIntto(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxCurveReader.GetCenter(BoxX)
        Dim FirstZ As Double = CoordinateZ.GetZ(CtrX)
        BoxX = BoundingBoxFactory.GetBoundingBox(CusIntto(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxCurveReader.GetCenter(BoxX)
        If FirstZ < CoordinateZ.GetZ(CtrX) Then
            MidPart = CusIntto(IntTable.GetInt(0))
        Else
            MidPart = CusIntto(IntTable.GetInt(2))
        End If

        ' That piece is cut by the second offset, and the piece with the higher center Z is kept,
        ' so MidPart is the band lying between STL and FTL.
        CusIntto = BrepSplitter.Split(MidPart, FTL, IntTable.GetDouble(16))
        BoxX = BoundingBoxFactory.GetBoundingBox(CusIntto(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxCurveReader.GetCenter(BoxX)
        Dim SecondZ As Double = CoordinateZ.GetZ(CtrX)
        BoxX = BoundingBoxFactory.GetBoundingBox(CusIntto(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxCurveReader.GetCenter(BoxX)
        If SecondZ > CoordinateZ.GetZ(CtrX) Then
            MidPart = CusIntto(IntTable.GetInt(0))
        Else
            MidPart = CusIntto(IntTable.GetInt(2))
        End If

        ' The two offset surfaces are trimmed back by the joined shell; each keeps the piece whose
        ' center has the smaller X.
        CusIntto = BrepSplitter.Split(STL, MidSole, IntTable.GetDouble(16))
        BoxX = BoundingBoxFactory.GetBoundingBox(CusIntto(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxCurveReader.GetCenter(BoxX)
        Dim StlX As Double = PointXReader2.GetX(CtrX)
        BoxX = BoundingBoxFactory.GetBoundingBox(CusIntto(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxCurveReader.GetCenter(BoxX)
        If StlX < PointXReader2.GetX(CtrX) Then
            StlPart = CusIntto(IntTable.GetInt(0))
        Else
            StlPart = CusIntto(IntTable.GetInt(2))
        End If

        CusIntto = BrepSplitter.Split(FTL, MidSole, IntTable.GetDouble(16))
        BoxX = BoundingBoxFactory.GetBoundingBox(CusIntto(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxCurveReader.GetCenter(BoxX)
        Dim FtlX As Double = PointXReader2.GetX(CtrX)
        BoxX = BoundingBoxFactory.GetBoundingBox(CusIntto(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxCurveReader.GetCenter(BoxX)
        If FtlX < PointXReader2.GetX(CtrX) Then
            FtlPart = CusIntto(IntTable.GetInt(0))
        Else
            FtlPart = CusIntto(IntTable.GetInt(2))
        End If


        ' The line runs from the last's bottom-right corner to its bottom-left corner and is
        ' extended at one end by a table length.
        Dim BaseLine As New Line(PointReader.GetLocation(RightCornerReader.GetBottomRightCorner(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetInstance()))), PointReader.GetLocation(LeftCornerReader.GetBottomLeftCorner(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetInstance()))))
        Dim MyLine As NurbsCurve = CurveConverter2.ToNurbsCurve(BaseLine)
        Dim MyLine2 As NurbsCurve = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(MyLine, CType(IntTable.GetInt(1), CurveEnd), IntTable.GetDouble(0), CType(IntTable.GetInt(0), CurveExtensionStyle)))

        ' The line is moved along X by the scale value times a table factor, then along Z, before
        ' it is projected.
        SurfaceSetter.Translate(MyLine2, New Vector3d(ScaleCalculator.GetValue(SingletonHolder479.GetScaleSettings(SingletonHolder455.GetInstance())) * IntTable.GetDouble(14), IntTable.GetDouble(13), IntTable.GetDouble(13)))
        SurfaceSetter.Translate(MyLine2, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(19)))
        Dim A As Curve
        ' The first curve projected onto FtlPart along the NullVectorSource direction becomes the
        ' profile of the first cutter.
        A = CurveProjector.ProjectToBrep(MyLine2, FtlPart, NullVectorSource.GetVector(), IntTable.GetDouble(16))(IntTable.GetInt(0))
        ' The profile is extruded along Z and shifted in Z to form the cutter BL.
        Dim BL As Brep = BrepSelector2.ToBrep(SurfaceExtruder.CreateExtrusion(A, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(20))))
        SurfaceSetter.Translate(BL, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(65)))

        Dim FtlCut, StlCut, MidCut, Joined, Trimmed As Brep

        ' The FtlPart piece whose bounding-box minimum corner has the smaller X is kept. Here the
        ' minimum corner is compared, not the center.
        Dim pieces As Brep() = BrepSplitter.Split(FtlPart, BL, IntTable.GetDouble(16))
        BoxX = BoundingBoxFactory.GetBoundingBox(pieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxMin.GetMin(BoxX)
        Dim FtlMinX As Double = PointXReader2.GetX(CtrX)
        BoxX = BoundingBoxFactory.GetBoundingBox(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxMin.GetMin(BoxX)
        If FtlMinX < PointXReader2.GetX(CtrX) Then
            FtlCut = pieces(IntTable.GetInt(0))
        Else
            FtlCut = pieces(IntTable.GetInt(2))
        End If

        ' The same corner line is rebuilt and projected onto StlPart, giving the profile of the
        ' second cutter.
        BaseLine = New Line(PointReader.GetLocation(RightCornerReader.GetBottomRightCorner(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetInstance()))), PointReader.GetLocation(LeftCornerReader.GetBottomLeftCorner(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetInstance()))))
        MyLine = CurveConverter2.ToNurbsCurve(BaseLine)
        MyLine2 = CurveConverter4.ToNurbsCurve(CurveExtender.Extend(MyLine, CType(IntTable.GetInt(1), CurveEnd), IntTable.GetDouble(0), CType(IntTable.GetInt(0), CurveExtensionStyle)))
        SurfaceSetter.Translate(MyLine2, New Vector3d(ScaleCalculator.GetValue(SingletonHolder479.GetScaleSettings(SingletonHolder455.GetInstance())) * IntTable.GetDouble(14), IntTable.GetDouble(13), IntTable.GetDouble(13)))
        SurfaceSetter.Translate(MyLine2, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(19)))
        A = CurveProjector.ProjectToBrep(MyLine2, StlPart, NullVectorSource.GetVector(), IntTable.GetDouble(16))(IntTable.GetInt(0))
        Dim CutSurface As Surface = SurfaceExtruder.CreateExtrusion(A, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(118)))
        ' The second cutter is extended on two iso sides, and it replaces BL, so both StlPart and
        ' MidPart are cut by it and not by the first cutter.
        CutSurface = IsoCurveFactory.Extend(CutSurface, CType(IntTable.GetInt(5), IsoStatus), IntTable.GetDouble(64), IntTable.GetInt(0) <> 0)
        CutSurface = IsoCurveFactory.Extend(CutSurface, CType(IntTable.GetInt(7), IsoStatus), IntTable.GetDouble(64), IntTable.GetInt(0) <> 0)
        BL = BrepSelector2.ToBrep(CutSurface)
        SurfaceSetter.Translate(BL, New Vector3d(IntTable.GetDouble(13), IntTable.GetDouble(13), IntTable.GetDouble(65)))

        ' The StlPart piece with the smaller minimum X is kept.
        pieces = BrepSplitter.Split(StlPart, BL, IntTable.GetDouble(16))
        BoxX = BoundingBoxFactory.GetBoundingBox(pieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxMin.GetMin(BoxX)
        Dim StlMinX As Double = PointXReader2.GetX(CtrX)
        BoxX = BoundingBoxFactory.GetBoundingBox(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxMin.GetMin(BoxX)
        If StlMinX < PointXReader2.GetX(CtrX) Then
            StlCut = pieces(IntTable.GetInt(0))
        Else
            StlCut = pieces(IntTable.GetInt(2))
        End If

        ' The MidPart piece with the smaller minimum X is kept.
        pieces = BrepSplitter.Split(MidPart, BL, IntTable.GetDouble(16))
        BoxX = BoundingBoxFactory.GetBoundingBox(pieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxMin.GetMin(BoxX)
        Dim MidMinX As Double = PointXReader2.GetX(CtrX)
        BoxX = BoundingBoxFactory.GetBoundingBox(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxMin.GetMin(BoxX)
        If MidMinX < PointXReader2.GetX(CtrX) Then
            MidCut = pieces(IntTable.GetInt(0))
        Else
            MidCut = pieces(IntTable.GetInt(2))
        End If

        Dim geoA(IntTable.GetInt(1) - 1) As Brep
        geoA(IntTable.GetInt(0)) = StlCut
        geoA(IntTable.GetInt(2)) = FtlCut
        geoA(IntTable.GetInt(4)) = MidCut
        ' The three trimmed parts are joined into one open shell, and only the first joined brep
        ' is used.
        Joined = BrepJoiner.JoinBreps(geoA, IntTable.GetDouble(16))(IntTable.GetInt(0))

        ' The cutter is trimmed by the joined shell. The piece with the higher minimum Z is kept
        ' as the cap for the open end.
        pieces = BrepSplitter.Split(BL, Joined, IntTable.GetDouble(16))
        BoxX = BoundingBoxFactory.GetBoundingBox(pieces(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxMin.GetMin(BoxX)
        Dim CutMinZ As Double = CoordinateZ.GetZ(CtrX)
        BoxX = BoundingBoxFactory.GetBoundingBox(pieces(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        CtrX = BoundingBoxMin.GetMin(BoxX)
        If CutMinZ > CoordinateZ.GetZ(CtrX) Then
            Trimmed = pieces(IntTable.GetInt(0))
        Else
            Trimmed = pieces(IntTable.GetInt(2))
        End If

        Dim geoB(IntTable.GetInt(4) - 1) As Brep
        geoB(IntTable.GetInt(0)) = Joined
        geoB(IntTable.GetInt(2)) = Trimmed
        ' Joining the shell with its cap gives the final shank-board brep.
        Dim ShankB As Brep = BrepJoiner.JoinBreps(geoB, IntTable.GetDouble(16))(IntTable.GetInt(0))


        ' The board is added as a new document object; the last and its settings are not changed.
        BrepAdder.AddBrep(DocumentAccess2.GetObjects(doc), ShankB)

        SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))


        Return CType(IntTable.GetInt(0), Result)
    End Function

End Class
End Namespace
