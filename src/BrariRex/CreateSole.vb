' Rhino command that builds a sole brep for the current last and adds it to the document. After
' the same last and end point checks as the other commands, it disables view redraw and builds a
' base surface in one of two ways, chosen by the last settings. The flat way patches the settings'
' top and bottom meshes. The wedge way stores a patch as the last's wedge surface and offsets the
' insole by the wedge height minus the sole offset. The base is then offset by the sole offset,
' and the insole surface is split against both so that a band, a base piece and a down surface can
' be selected by bounding-box centers. The down surface is written back into the last settings,
' and the sole surface, base piece and band are joined into the added brep. Redraw is turned back
' on at both returns that follow the point where it is disabled.
Imports System.Text
Imports Rhino
Imports Rhino.Commands
Imports Rhino.Geometry
Imports Rhino.Input
Imports Rhino.UI


Namespace BrariRex
<System.Runtime.InteropServices.Guid("8274540c-d0eb-4829-96a9-10d4f1697c2c")> _
 <CommandStyle(Style.ScriptRunner)> _
Public Class CreateSole
    Inherits Command

    Private Shared _instance As CreateSole
    Public Sub New()
        _instance = Me
    End Sub

    '''<summary>The only instance of the CreateSole command.</summary>
    Public Shared ReadOnly Property Instance() As CreateSole
        Get
            Return _instance
        End Get
    End Property


    Public Overrides ReadOnly Property EnglishName() As String
        Get
            Return StringTable.GetString(30323)
        End Get
    End Property


    Protected Overrides Function RunCommand(doc As RhinoDoc, mode As RunMode) As Rhino.Commands.Result
        Dim CurrentLast As Last
        Dim SubdividedMesh As Brep = Nothing

        If If(SingletonHolder471.HasActiveLast(SingletonHolder455.GetInstance()), 1, 0) = IntTable.GetInt(0) Then
            SingletonHolder472.CheckDisplay(SingletonHolder455.GetInstance())
            Return CType(IntTable.GetInt(1), Result)
        End If

        SingletonHolder473.UpdateMeshDisplay(SingletonHolder455.GetInstance(), IntTable.GetInt(0) <> 0)
        SingletonHolder475.UpdateSurfaceDisplay(SingletonHolder474.GetDisplayControl(SingletonHolder455.GetInstance().m_UserControl), IntTable.GetInt(2) <> 0)

        If SingletonHolder477.IsEndPointMissing(SingletonHolder476.GetLastObject(SingletonHolder455.GetInstance())) Then
            SingletonHolder478.ShowMessage(StringTable.GetString(30291), CType(IntTable.GetInt(0), MsgBoxStyle), Nothing)
            Return CType(IntTable.GetInt(1), Result)
        End If


        CurrentLast = SingletonHolder456.GetCurrentLast(SingletonHolder455.GetInstance())

        ' Redraw is off during the geometry work; each later return turns it back on first.
        DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(0) <> 0)

        Dim STL, Temp As Brep
        Dim Joint() As Brep
        Dim Temp3, Sole3 As Brep
        Dim TopMesh, BottomMesh, SourceMesh As Mesh
        Dim Vector As Vector3d

        ' If neither table comparison holds, SubdividedMesh stays Nothing and the command
        ' turns redraw back on and ends before the normal evaluation below.
        If If(FlatSoleReader.GetFlatValue(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())) = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then
            ' Flat case: the first meshes of the settings' top and bottom breps are patched
            ' together into the base surface.
            TopMesh = MeshFactory.CreateFromBrep(TopBrepReader.GetTopBrep(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())))(IntTable.GetInt(0))
            BottomMesh = MeshFactory.CreateFromBrep(BottomBrepReader.GetBottomBrep(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())))(IntTable.GetInt(0))

            Dim geo(IntTable.GetInt(4) - 1) As GeometryBase
            geo(IntTable.GetInt(0)) = TopMesh
            geo(IntTable.GetInt(2)) = BottomMesh

            SubdividedMesh = BrepBuilder.CreatePatch(geo, Nothing, IntTable.GetInt(39), IntTable.GetInt(19), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetDouble(53), IntTable.GetDouble(21), IntTable.GetDouble(21), New Boolean(IntTable.GetInt(5) - 1) {}, IntTable.GetDouble(16))

        ElseIf If(WedgeSoleReader.GetWedgeValue(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())) = IntTable.GetDouble(13), 1, 0) = IntTable.GetInt(0) Then
            ' Wedge case: a patch over the last's mesh is stored as the wedge surface of
            ' CurrentLast itself, because WedgeLast refers to the same value.
            SourceMesh = MeshFactory.CreateFromBrep(BrepArrayConverter.GetLastBrep(CurrentLast))(IntTable.GetInt(0))

            Dim WedgeLast As Last = CurrentLast
            Dim geo(IntTable.GetInt(2) - 1) As GeometryBase
            geo(IntTable.GetInt(0)) = SourceMesh

            WedgeSurfaceSetter.SetWedgeSurface(WedgeLast, BrepBuilder.CreatePatch(geo, Nothing, IntTable.GetInt(40), IntTable.GetInt(10), IntTable.GetInt(0) <> 0, IntTable.GetInt(0) <> 0, IntTable.GetDouble(21), IntTable.GetDouble(21), IntTable.GetDouble(21), New Boolean(IntTable.GetInt(5) - 1) {}, IntTable.GetDouble(16)))


            ' The insole is flipped when its first face normal classifies above the threshold, so
            ' that the offset below goes in a consistent direction.
            Vector = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(InsoleReader.GetInsole(CurrentLast)), IntTable.GetInt(0)), IntTable.GetDouble(13), IntTable.GetDouble(13))
            If VectorAxisClassifierC.GetValue(Vector) > IntTable.GetDouble(13) Then
                BrepFlipper.Flip(InsoleReader.GetInsole(CurrentLast))
            End If

            ' The offset distance is wedge height minus sole offset. A wedge height of 12 and a
            ' sole offset of 3 give an offset of 9. The last is fetched again from the shared
            ' instance here.
            SubdividedMesh = BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(InsoleReader.GetInsole(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetInstance()))), IntTable.GetInt(0)), WedgeHeightReader.GetWedgeHeight(SingletonHolder456.GetCurrentLast(SingletonHolder455.GetInstance())) - SoleOffsetReader.GetLastOffsetSole(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())), IntTable.GetDouble(16)))

        End If

        If SubdividedMesh Is Nothing Then
            DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)
            Return CType(IntTable.GetInt(1), Result)
        End If

        ' As in the shank board command, the face normal picks the sign of the sole offset, so STL
        ' lies on the same side of the base in either face orientation.
        Vector = VectorOps.NormalAt(FaceExtractor.GetFace(BrepAccess.GetFaces(SubdividedMesh), IntTable.GetInt(0)), IntTable.GetDouble(13), IntTable.GetDouble(13))
        If VectorAxisClassifierC.GetValue(Vector) > IntTable.GetDouble(13) Then
            STL = BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(SubdividedMesh), IntTable.GetInt(0)), -SoleOffsetReader.GetLastOffsetSole(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())), IntTable.GetDouble(16)))
        Else
            STL = BrepSelector2.ToBrep(CurveOffsetter2.Offset(FaceExtractor.GetFace(BrepAccess.GetFaces(SubdividedMesh), IntTable.GetInt(0)), SoleOffsetReader.GetLastOffsetSole(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())), IntTable.GetDouble(16)))
        End If

        ' The insole surface is split by the base; the piece with the lower bounding-box center Z
        ' is kept.
        Joint = BrepSplitter.Split(InsoleSurfaceReader.GetInsoleSurface(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())), SubdividedMesh, IntTable.GetDouble(16))

        'Select the half of Brep
        Dim JointBox As BoundingBox = BoundingBoxFactory.GetBoundingBox(Joint(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        Dim MidSTL As Point3d = BoundingBoxCurveReader.GetCenter(JointBox)
        Dim FirstZ As Double = CoordinateZ.GetZ(MidSTL)

        JointBox = BoundingBoxFactory.GetBoundingBox(Joint(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        MidSTL = BoundingBoxCurveReader.GetCenter(JointBox)

        If FirstZ < CoordinateZ.GetZ(MidSTL) Then
            Temp = Joint(IntTable.GetInt(0))
        Else
            Temp = Joint(IntTable.GetInt(2))
        End If

        ' That piece is split by STL and the higher piece is kept, leaving the band of insole
        ' surface between the base and its offset.
        Joint = BrepSplitter.Split(Temp, STL, IntTable.GetDouble(16))

        'Select the half of Brep
        JointBox = BoundingBoxFactory.GetBoundingBox(Joint(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        MidSTL = BoundingBoxCurveReader.GetCenter(JointBox)
        Dim SecondZ As Double = CoordinateZ.GetZ(MidSTL)

        JointBox = BoundingBoxFactory.GetBoundingBox(Joint(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        MidSTL = BoundingBoxCurveReader.GetCenter(JointBox)

        If SecondZ > CoordinateZ.GetZ(MidSTL) Then
            Temp = Joint(IntTable.GetInt(0))
        Else
            Temp = Joint(IntTable.GetInt(2))
        End If

        ' The base is split by the insole surface, and the piece with the smaller center X becomes
        ' Temp3.
        Joint = BrepSplitter.Split(SubdividedMesh, InsoleSurfaceReader.GetInsoleSurface(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())), IntTable.GetDouble(16))

        'Select the half of Brep
        JointBox = BoundingBoxFactory.GetBoundingBox(Joint(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        MidSTL = BoundingBoxCurveReader.GetCenter(JointBox)
        Dim FirstX As Double = PointXReader2.GetX(MidSTL)

        JointBox = BoundingBoxFactory.GetBoundingBox(Joint(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        MidSTL = BoundingBoxCurveReader.GetCenter(JointBox)

        If FirstX < PointXReader2.GetX(MidSTL) Then
            Temp3 = Joint(IntTable.GetInt(0))
        Else
            Temp3 = Joint(IntTable.GetInt(2))
        End If


        ' The STL piece with the smaller center X is not joined here; it is stored in the last
        ' settings as the down surface for later use.
        Joint = BrepSplitter.Split(STL, InsoleSurfaceReader.GetInsoleSurface(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance())), IntTable.GetDouble(16))

        'Select the half of Brep
        JointBox = BoundingBoxFactory.GetBoundingBox(Joint(IntTable.GetInt(0)), IntTable.GetInt(2) <> 0)
        MidSTL = BoundingBoxCurveReader.GetCenter(JointBox)
        Dim SecondX As Double = PointXReader2.GetX(MidSTL)

        JointBox = BoundingBoxFactory.GetBoundingBox(Joint(IntTable.GetInt(2)), IntTable.GetInt(2) <> 0)
        MidSTL = BoundingBoxCurveReader.GetCenter(JointBox)

        If SecondX < PointXReader2.GetX(MidSTL) Then
            DownSurfaceSetter.SetDownSurface(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance()), Joint(IntTable.GetInt(0)))
        Else
            DownSurfaceSetter.SetDownSurface(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance()), Joint(IntTable.GetInt(2)))
        End If

        ' The settings' sole surface, the base piece and the insole band are joined, and only the
        ' first result is added.
        Dim geo2(IntTable.GetInt(1) - 1) As Brep
        geo2(IntTable.GetInt(0)) = SoleSurfaceGetter.GetSoleSurface(SingletonHolder535.GetLastSettings(SingletonHolder455.GetInstance()))
        geo2(IntTable.GetInt(2)) = Temp3
        geo2(IntTable.GetInt(4)) = Temp
        Sole3 = BrepJoiner.JoinBreps(geo2, IntTable.GetDouble(16))(IntTable.GetInt(0))


        'Add Geometry into Code
        BrepAdder.AddBrep(DocumentAccess2.GetObjects(doc), Sole3)

        DisplayRefresher.SetRedrawEnabled(SingletonHolder531.GetViews(doc), IntTable.GetInt(2) <> 0)

        SingletonHolder572.Redraw(SingletonHolder531.GetViews(doc))

        Return CType(IntTable.GetInt(0), Result)
    End Function

End Class
End Namespace
